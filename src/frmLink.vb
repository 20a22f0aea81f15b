''' <summary>
''' Shows a modal grid of people, businesses or other records so the caller can pick one or several
''' to link, then exposes the choice through LinkID, LinkIDs and DocumentTypeID. A caller invokes
''' ShowModal, which stores the mode and dataset, sets up the buttons, calls FillGrid to bind and
''' shape the grid, and blocks in ShowDialog. Load clears the results first, and btnLink_Click or
''' btnCancel_Click set them before closing. The mode string steers every handler: People and
''' Business get an editable Select checkbox column and multi-selection, while other modes return
''' the current row's first cell. In People mode the shared gbAlternateIDType bitmask decides which
''' ID columns show, and the context menu changes and persists that mask before rebuilding the grid.
''' The grid view is restored on Shown and saved on FormClosing, keyed by the mode name.
''' </summary>
Public Class frmLink
    ''' <summary>
    ''' Replaced by the caller's dataset in ShowModal and by a fresh view in btnNew_Click, and
    ''' FillGrid always binds to its first table.
    ''' </summary>
    Private mdsMain As New DataSet     'make sure that all fields are present for update
    ''' <summary>
    ''' ID from the current row when Link is pressed; empty until then and after Cancel.
    ''' </summary>
    Private mstrLinkID As String = ""
    ''' <summary>
    ''' Comma-separated IDs of every checked row and checked child row, filled only in People and
    ''' Business modes.
    ''' </summary>
    Private mstrLinkIDs As String = ""
    ''' <summary>
    ''' Kept as a string although it holds a number; "-1" means no document type was found on the
    ''' chosen row.
    ''' </summary>
    Private mlngDocumentTypeID As String = CStr(-1)
    ''' <summary>
    ''' One of "People", "Business", "Censuses", "Documents", "Substs", "Buildings", "Researches" or
    ''' "Image" as tested below, and also the key under which the grid view is saved and restored.
    ''' </summary>
    Private mstrMode As String
    ''' <summary>
    ''' When either this or mstrFieldsToHide is non-empty, FillGrid uses them in place of the mode's
    ''' built-in column list.
    ''' </summary>
    Private mstrFieldsToShow As String
    ''' <summary>
    ''' True only while the People column widths are being set, so frmLink_Resize ignores resize
    ''' events raised during that work.
    ''' </summary>
    Private mResizingMode As Boolean = False
    Private mstrFieldsToHide As String
    ''' <summary>
    ''' Set in ShowModal from the mode, it picks the view type for ResetColumnSelections and gates
    ''' the sort-cell filling in grdMain_LoadingRow.
    ''' </summary>
    Private mviewtype As CBLCommon.enmViewTypes

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public ReadOnly Property LinkID() As String
        Get
            LinkID = mstrLinkID
        End Get
    End Property
    Public ReadOnly Property LinkIDs() As String
        Get
            LinkIDs = mstrLinkIDs
        End Get
    End Property
    Public ReadOnly Property DocumentTypeID() As String
        Get
            DocumentTypeID = mlngDocumentTypeID
        End Get
    End Property

    ''' <summary>
    ''' ShowDialog raises Load, so these results are reset after ShowModal has run but before the
    ''' user can act, and callers read them once ShowModal returns.
    ''' </summary>
    Private Sub frmLink_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mstrLinkID = ""
        mstrLinkIDs = ""
        mlngDocumentTypeID = CStr(-1)
    End Sub

    ''' <summary>
    ''' Entry point for callers. Only "People" and "Business" get the add, find and clear buttons;
    ''' every other mode, including "Documents" or "Image", falls to the Else branch, which hides
    ''' those buttons, labels Link as "Link" and uses the vtPeopleLink view type. FillGrid must run
    ''' before ShowDialog because ShowDialog blocks until the form closes.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef DataSet As DataSet, Optional ByVal FieldsToShow As String = "", Optional ByVal FieldsToHide As String = "", Optional ByVal Mode As String = "People")
        mstrMode = Mode
        mdsMain = DataSet
        mstrFieldsToShow = FieldsToShow
        mstrFieldsToHide = FieldsToHide
        Select Case mstrMode
            Case "People"
                btnNew.Text = "Add Person"
                btnLink.Text = "Link Selected"
                btnClear.Visible = True
                mviewtype = CBLCommon.enmViewTypes.vtPeople
            Case "Business"
                btnNew.Text = "Add Business"
                btnLink.Text = "Link Selected"
                btnClear.Visible = True
                mviewtype = CBLCommon.enmViewTypes.vtBusinesses
            Case Else
                btnNew.Visible = False
                btnFind.Visible = False
                btnLink.Text = "Link"
                btnClear.Visible = False
                mviewtype = CBLCommon.enmViewTypes.vtPeopleLink
        End Select
        ' The display-mode switch is hidden in every mode, so the user cannot change the grid's
        ' display mode from here.
        GridToolStripView1.DisplayModeButton.Enabled = False
        GridToolStripView1.DisplayModeButton.Visible = False
        FillGrid()
        ShowDialog()

    End Sub
    ''' <summary>
    ''' Rebinds grdMain to the first table of mdsMain and rebuilds its columns, then applies
    ''' mode-specific visibility, headers, alignment and sort, the Select checkbox setup, column
    ''' widths, and the ID columns selected by gbAlternateIDType. It is called again after a person
    ''' or business is added and after each context menu toggle, so it must stay safe to run on an
    ''' already-bound grid.
    ''' </summary>
    Private Sub FillGrid()
        Dim col As Janus.Windows.GridEX.GridEXColumn

        With grdMain
            .SetDataBinding(mdsMain, mdsMain.Tables(0).TableName)
            ' RetrieveStructure regenerates the columns from the bound table, which discards
            ' earlier column settings; every setting below is therefore reapplied on each call.
            .RetrieveStructure()

            .CellToolTip = Janus.Windows.GridEX.CellToolTip.Highlight
        End With

        'set width of select column
        If mstrFieldsToShow <> "" Or mstrFieldsToHide <> "" Then
            MCommon.GridColumnsVisibilitySet(grdMain, mstrFieldsToShow, mstrFieldsToHide)
        Else
            ' Column lists are comma-separated and matched by position; in People mode, for
            ' example, the 13th name SortDeath gets the 13th alignment Center and the 13th header
            ' "Death/Burial Date".
            Select Case mstrMode
                Case "People"
                    MCommon.GridColumnsVisibilitySet(grdMain, "Select,PersonID,AlternatePersonID,SyncID,SyncID2,SyncID3,SyncID4,Surname,Given,AltSurnames,SortBirth,SortMarriage,SortDeath", Nothing)
                    MCommon.GridColumnsAlignment(grdMain, "Select,PersonID,AlternatePersonID,SyncID,SyncID2,SyncID3,SyncID4,Surname,Given,AltSurnames,SortBirth,SortMarriage,SortDeath", "Center,Center,Center,Center,Center,Center,Center,Left,Left,Left,Center,Center,Center")
                    MCommon.GridColumnsHeaderSubstitute(grdMain, "Select,PersonID,AlternatePersonID,SyncID,SyncID2,SyncID3,SyncID4,Surname,Given,AltSurnames,SortBirth,SortMarriage,SortDeath", "   ,ID,Alternate ID,Ext. Rec ID (RIN),Reference ID,AFN,Familysearch ID,Surname,Given Name,Other Surnames,Birth/Bapt. Date,Marriage Date,Death/Burial Date")
                    MCommon.SetGridSortOrderByColumn(grdMain, "Surname", "Given", "SortBirth")
                    MCommon.SetCellToolTipByColumn(grdMain, New String() {"Surname"}, New Janus.Windows.GridEX.CellToolTip() {Janus.Windows.GridEX.CellToolTip.Highlight})
                Case "Business"
                    MCommon.GridColumnsVisibilitySet(grdMain, "Select,ID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed", Nothing)
                    MCommon.GridColumnsHeaderSubstitute(grdMain, "Select,ID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed", "Select,ID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed")
                Case "Censuses"
                    MCommon.GridColumnsVisibilitySet(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", Nothing)
                Case "Documents"
                    MCommon.GridColumnsVisibilitySet(grdMain, "DocumentID,PersonalFileID,Event,Year,Description", Nothing)
                    MCommon.GridColumnsHeaderSubstitute(grdMain, "DocumentID,PersonalFileID,Event,Year,Description", "ID,Personal File #,Event,Year,Description")
                Case "Substs"
                    MCommon.GridColumnsVisibilitySet(grdMain, "DocumentID,PersonalFileID,Event,Year,City,State,Country", Nothing)
                    MCommon.GridColumnsHeaderSubstitute(grdMain, "DocumentID,PersonalFileID,Event,Year,City,State,Country", "ID,Personal File #,Event,Year,City,State,Country")
                Case "Buildings"
                    MCommon.GridColumnsVisibilitySet(grdMain, "DocumentID,PersonalFileID,City,Township,County,State,Country", Nothing)
                    MCommon.GridColumnsHeaderSubstitute(grdMain, "DocumentID,PersonalFileID,City,Township,County,State,Country", "ID,Building ID,City,Township,County,State/Province,Country")
                Case "Researches"
                    MCommon.GridColumnsVisibilitySet(grdMain, "SD,Search Objective,ED,Roll#", Nothing)
                    MCommon.GridColumnsHeaderSubstitute(grdMain, "SD,Search Objective,ED,Roll#", "Log ID,Search Objective,Time Period,Personal File #")

                Case "Image"
                    MCommon.GridColumnsVisibilitySet(grdMain, "PhotoFile,Event,Subject,Description,File", Nothing)
                    MCommon.GridColumnsHeaderSubstitute(grdMain, "PhotoFile,Event,Subject,Description,File", "Image #,Event,Subject,Description,File Path")
            End Select
        End If


        ' Only these two modes allow editing at the table level, and only the Select column is
        ' left editable, as a 0/1 checkbox that btnLink_Click, btnClear_Click and grdMain_KeyUp
        ' read by comparing with 1.
        If mstrMode = "People" Or mstrMode = "Business" Then
            grdMain.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]

            grdMain.RootTable.Columns("Select").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
            grdMain.RootTable.Columns("Select").CheckBoxFalseValue = 0
            grdMain.RootTable.Columns("Select").CheckBoxTrueValue = 1
            grdMain.RootTable.Columns("Select").Selectable = True

            'only the select column can be updated
            'put this between mcommon procedures as column visibility is setting the allow edit to false.
            For Each col In grdMain.RootTable.Columns
                col.EditType = Janus.Windows.GridEX.EditType.NoEdit
            Next
            grdMain.RootTable.Columns("Select").EditType = Janus.Windows.GridEX.EditType.CheckBox

        End If
        ' People widths go through the wrapper that raises mResizingMode; other modes with no
        ' custom width routine fall back to fitting columns to their content.
        If mstrMode = "People" Then
            SetPeopleGridColumnWidth(False)
        ElseIf mstrMode = "Business" Then
            SetBusinessGridColumnWidth(False)
        Else
            grdMain.AutoSizeColumns()
        End If
        ' Each ID column is shown only when its eIDType bit is set in gbAlternateIDType; with the
        ' mask at zero all five optional ID columns are hidden.
        If mstrMode = "People" Then
            If gbAlternateIDType And eIDType.AlternateID Then
                grdMain.RootTable.Columns("AlternatePersonID").Visible = True
            Else
                grdMain.RootTable.Columns("AlternatePersonID").Visible = False
            End If
            If gbAlternateIDType And eIDType.RIN Then
                grdMain.RootTable.Columns("SyncID").Visible = True
            Else
                grdMain.RootTable.Columns("SyncID").Visible = False
            End If
            ' SyncID is compared as text, which is why grdMain_LoadingRow rewrites its cell text
            ' to a padded string, so sorting on it follows that padded text.
            grdMain.RootTable.Columns("SyncID").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Text
            If gbAlternateIDType And eIDType.UserRef Then
                grdMain.RootTable.Columns("SyncID2").Visible = True
            Else
                grdMain.RootTable.Columns("SyncID2").Visible = False
            End If
            If gbAlternateIDType And eIDType.AFN Then
                grdMain.RootTable.Columns("SyncID3").Visible = True
            Else
                grdMain.RootTable.Columns("SyncID3").Visible = False
            End If
            If gbAlternateIDType And eIDType.FSID Then
                grdMain.RootTable.Columns("SyncID4").Visible = True
            Else
                grdMain.RootTable.Columns("SyncID4").Visible = False
            End If
        End If

        ' Runs last so the column-selection tool works on the final visibility settings;
        ' MCommon.GetFindExcludes is passed along with the view type.
        GridToolStripView1.ResetColumnSelections(grdMain, mviewtype _
                , MCommon.GetFindExcludes)
    End Sub
    ''' <summary>
    ''' Raises the guard flag around the shared width routine so a Resize event triggered by it does
    ''' not call back into this method.
    ''' </summary>
    Private Sub SetPeopleGridColumnWidth(ByVal IncludeDetails As Boolean)
        mResizingMode = True
        MCommon.SetPeopleGridColumnWidth(grdMain, IncludeDetails)
        mResizingMode = False
    End Sub
    Private Sub SetBusinessGridColumnWidth(ByVal IncludeDetails As Boolean)
        MCommon.SetBusinessGridColumnWidth(grdMain, IncludeDetails)
    End Sub
    ''' <summary>
    ''' Collects the user's choice and closes the form. With no current row it closes without
    ''' changing the results, which Load left empty. In People and Business modes an empty selection
    ''' keeps the form open after a message.
    ''' </summary>
    Private Sub btnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink.Click
        Dim r As Janus.Windows.GridEX.GridEXRow
        Dim childr As Janus.Windows.GridEX.GridEXRow
        Dim col As Janus.Windows.GridEX.GridEXColumn
        If grdMain.GetRow Is Nothing Then
            'do nothing
        Else
            Me.Cursor = Cursors.WaitCursor
            If mstrMode = "People" Or mstrMode = "Business" Then
                ' LinkID is taken from cell 1 of the current row even when that row is not
                ' checked, since cell 0 here is the Select checkbox.
                mstrLinkID = grdMain.GetRow.Cells(1).Value
                mstrLinkIDs = ""
                'by default there is a first column of checkbox
                For Each r In grdMain.GetRows
                    If r.Cells("Select").Value = 1 Then
                        ' IDs are appended with a trailing comma each time; for example, checked
                        ' rows with IDs 12 and 40 give "12,40," which is trimmed below to "12,40".
                        mstrLinkIDs = mstrLinkIDs & CStr(r.Cells(1).Value) & ","
                    End If
                    'get checked children
                    If r.Children > 0 Then
                        ' Child rows are scanned only one level below each top-level row returned
                        ' by GetRows.
                        For Each childr In r.GetChildRows
                            If childr.Cells("Select").Value = 1 Then
                                mstrLinkIDs = mstrLinkIDs & CStr(childr.Cells(1).Value) & ","
                            End If
                        Next
                    End If
                Next
                If mstrLinkIDs.Length > 0 Then
                    mstrLinkIDs = mstrLinkIDs.Substring(0, mstrLinkIDs.Length - 1)
                Else
                    ' The cursor is restored before leaving because the early exit skips the reset
                    ' near the end of the method.
                    MessageBox.Show("No items have been selected (use checkbox in left column).", "No Selections Made", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Else
                ' In the other modes the first cell of the current row is the returned ID and no
                ' checkbox selection is read.
                mstrLinkID = grdMain.GetRow.Cells(0).Value
            End If
            mlngDocumentTypeID = CStr(-1)
            Try
                ' The column is found by its caption, so the cell is read only when a column is
                ' captioned exactly "DocumentTypeID"; otherwise the value stays "-1".
                For Each col In grdMain.RootTable.Columns
                    If col.Caption = "DocumentTypeID" Then
                        mlngDocumentTypeID = CStr(CInt(grdMain.GetRow.Cells("DocumentTypeID").Value))
                    End If
                Next
            Catch ex As Exception
                ' Any failure while reading or converting the cell, for example a null value that
                ' CInt cannot convert, leaves the result as "-1".
                mlngDocumentTypeID = CStr(-1)
            End Try
        End If
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub
    ''' <summary>
    ''' A double-click on a row acts as a quick link: in checkbox modes it ticks the current row
    ''' first so that btnLink_Click finds at least one selection, then runs the same link logic.
    ''' </summary>
    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick
        If grdMain.GetRow Is Nothing Then
        Else
            If grdMain.GetRows.Length > 0 Then
                If mstrMode = "People" Or mstrMode = "Business" Then
                    grdMain.GetRow.Cells("Select").Value = 1
                End If
                btnLink_Click(Me.btnLink, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears the single ID and document type so the caller sees that nothing was chosen; the form
    ''' then closes through the usual FormClosing path.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mstrLinkID = ""
        mlngDocumentTypeID = CStr(-1)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the add dialog for a person or business, and if a record was created it reloads the
    ''' list, rebuilds the grid and moves the current row to the new record. Any exception is
    ''' reported in a message box that names the failing method rather than being passed up to the
    ''' caller.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim objPrsn As frmBasePerson
        Dim typPerson As CBLPeople.Person
        Dim objCBLCommon As CBLCommon
        Dim ipos As Integer
        Dim dr As DataRow
        Dim grw As Janus.Windows.GridEX.GridEXRow
        Dim objBusiness As frmBaseBusiness
        Dim typBusiness As CBLBusiness.Business

        Try
            If mstrMode = "People" Then
                'Load form of type frmBasePerson as Modally in the center with the correct title
                objPrsn = New frmBasePerson

                typPerson = Nothing

                ' PersonManage is expected to fill typPerson; an empty or missing PersonID
                ' afterwards is taken to mean the user added no one.
                objPrsn.PersonManage(frmMain.enmActionTypes.atAdd, typPerson, frmBasePerson.BasePersonProcessingEnum.bpEdit, Nothing, Nothing)

                If typPerson.PersonID Is Nothing OrElse typPerson.PersonID = "" Then
                    'do nothing, nothing added
                Else
                    'locate added person and select it
                    objCBLCommon = New CBLCommon
                    ' The list is reloaded with the vtPeopleLink view rather than the dataset the
                    ' caller passed, so the grid now shows that view until the form closes.
                    mdsMain = objCBLCommon.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing)

                    Call FillGrid()
                    ' Searches by grid position and skips group or other non-record rows, so the
                    ' index given to grdMain.Row refers to the row as currently displayed.
                    For ipos = 0 To grdMain.RowCount - 1
                        grw = grdMain.GetRow(ipos)
                        If grw.RowType = Janus.Windows.GridEX.RowType.Record AndAlso grw.Cells("PersonID").Value = typPerson.PersonID Then
                            grdMain.Focus()
                            ' Row index is taken from the position in the grid, and only the
                            ' first matching PersonID is used.
                            grdMain.Row = ipos
                            Exit For
                        End If
                    Next
                End If

            ElseIf mstrMode = "Business" Then
                'Load form of type frmBaseBusiness as Modally in the center with the correct title
                objBusiness = New frmBaseBusiness

                typBusiness = Nothing

                objBusiness.BusinessManage(frmMain.enmActionTypes.atAdd, typBusiness)

                If typBusiness.BusinessID Is Nothing OrElse typBusiness.BusinessID = "" Then
                    'do nothing, nothing added
                Else
                    'locate added business and select it
                    objCBLCommon = New CBLCommon
                    ' As for people, the reload uses the vtBusinessLink view, replacing the
                    ' caller's dataset.
                    mdsMain = objCBLCommon.ViewDataGet(CBLCommon.enmViewTypes.vtBusinessLink, CBLDoc.DocTypeEnum.dtNothing)

                    Call FillGrid()
                    ' Unlike the people branch, this search walks the data table, and the matching
                    ' table index is then used as the grid row index.
                    For ipos = 0 To mdsMain.Tables(0).Rows.Count - 1
                        dr = mdsMain.Tables(0).Rows(ipos)
                        If dr.Item("ID") = typBusiness.BusinessID Then
                            grdMain.Focus()
                            grdMain.Row = ipos
                            Exit For
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            ' ex.TargetSite gives the method that threw and its declaring type, shown as
            ' Type.Method in the message.
            MsgBox("Project Name: CLOOZ." & _
                ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Unticks every checked top-level row. Each change is wrapped in BeginEdit and EndEdit so the
    ''' grid commits the value to the bound row.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Any error on a row is skipped and the loop goes on with the next row.
        On Error Resume Next
        Dim r As Janus.Windows.GridEX.GridEXRow
        'by default there is a first column of checkbox
        For Each r In grdMain.GetRows
            If r.Cells("Select").Value = 1 Then
                ' Enabled BeginEdit
                r.BeginEdit()

                r.Cells("Select").Value = 0

                ' End the current edit
                r.EndEdit()

            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills the hidden sort cells for each record row as it loads, in People view only: birth,
    ''' death and marriage years, with a null year shown as an empty string, and SyncID rewritten as
    ''' its text padded by MCommon.PaddedStr to seven characters.
    ''' </summary>
    Private Sub grdMain_LoadingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdMain.LoadingRow
        Dim SortMarriage As String
        Dim SortDeath As String
        Dim SortBirth As String
        Dim SortRIN As String
        Dim dr As DataRow

        'add sort variables
        If mviewtype = CBLCommon.enmViewTypes.vtPeople Then
            ' Group and other non-record rows have no data row, so they are left alone.
            If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                dr = e.Row.DataRow.Row
                SortBirth = IIf(IsDBNull(dr("BirthYear")), "", dr("BirthYear"))
                SortDeath = IIf(IsDBNull(dr("DeathYear")), "", dr("DeathYear"))
                SortMarriage = IIf(IsDBNull(dr("MarriageYear")), "", dr("MarriageYear"))
                SortRIN = IIf(IsDBNull(dr("SyncID")), "", dr("SyncID"))
                e.Row.Cells("SortBirth").Text = SortBirth
                e.Row.Cells("SortDeath").Text = SortDeath
                e.Row.Cells("SortMarriage").Text = SortMarriage
                e.Row.Cells("SyncID").Text = MCommon.PaddedStr(SortRIN, 7)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the current grid view under the mode name before the grid is detached and disposed;
    ''' frmLink_Shown restores it under the same key, and the order matters because the view is read
    ''' from the grid itself.
    ''' </summary>
    Private Sub frmLink_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        GridToolStripView1.ViewSave(mstrMode)
        GridToolStripView1.Clear()
        ' Binding, root table and data source are cleared before disposal so the grid holds no
        ' reference to mdsMain, which belongs to the caller through the ByRef argument of
        ' ShowModal.
        grdMain.SetDataBinding(Nothing, String.Empty)
        grdMain.RootTable = Nothing
        grdMain.DataSource = Nothing
        grdMain.Dispose()
        grdMain = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the ID menu each time it opens, and outside People mode the menu does not open at
    ''' all. Item checks mirror the bits in gbAlternateIDType; then any ID type whose bit is missing
    ''' from gbAvailableIDTypes is unchecked and hidden, so an unavailable type never looks
    ''' selected.
    ''' </summary>
    Private Sub grdMainContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdMainContextMenu.Opening
        ' Everything starts hidden so that stale visibility from an earlier opening never carries
        ' over.
        ShowAlternateIDToolStripMenuItem.Visible = False
        'for reports
        SyncIDToolStripMenuItem1.Visible = False
        SyncIDToolStripMenuItem2.Visible = False
        SyncIDToolStripMenuItem3.Visible = False
        SyncIDToolStripMenuItem4.Visible = False


        If mstrMode = "People" Then
            ShowAlternateIDToolStripMenuItem.Visible = True
            'for reports
            SyncIDToolStripMenuItem1.Visible = True
            SyncIDToolStripMenuItem2.Visible = True
            SyncIDToolStripMenuItem3.Visible = True
            SyncIDToolStripMenuItem4.Visible = True
            'set the alternate ID flags
            If gbAlternateIDType And eIDType.AlternateID Then
                ShowAlternateIDToolStripMenuItem.Checked = True
            Else
                ShowAlternateIDToolStripMenuItem.Checked = False
            End If

            If gbAlternateIDType And eIDType.RIN Then
                'for reports
                SyncIDToolStripMenuItem1.Checked = True
            Else
                'for reports
                SyncIDToolStripMenuItem1.Checked = False
            End If

            If gbAlternateIDType And eIDType.UserRef Then
                'for reports
                SyncIDToolStripMenuItem2.Checked = True
            Else
                'for reports
                SyncIDToolStripMenuItem2.Checked = False
            End If

            If gbAlternateIDType And eIDType.AFN Then
                'for reports   
                SyncIDToolStripMenuItem3.Checked = True
            Else

                'for reports   
                SyncIDToolStripMenuItem3.Checked = False
            End If

            If gbAlternateIDType And eIDType.FSID Then
                'for reports   
                SyncIDToolStripMenuItem4.Checked = True
            Else

                'for reports   
                SyncIDToolStripMenuItem4.Checked = False
            End If

            ' Applied after the check marks so that availability wins over a bit that is still set
            ' in gbAlternateIDType.
            If (gbAvailableIDTypes And eIDType.RIN) = 0 Then
                If SyncIDToolStripMenuItem1.Checked = True Then
                    SyncIDToolStripMenuItem1.Checked = False
                End If
                SyncIDToolStripMenuItem1.Visible = False  'hide it
            End If
            If (gbAvailableIDTypes And eIDType.UserRef) = 0 Then
                If SyncIDToolStripMenuItem2.Checked = True Then
                    SyncIDToolStripMenuItem2.Checked = False
                End If
                SyncIDToolStripMenuItem2.Visible = False  'hide it
            End If
            If (gbAvailableIDTypes And eIDType.AFN) = 0 Then
                If SyncIDToolStripMenuItem3.Checked = True Then
                    SyncIDToolStripMenuItem3.Checked = False
                End If

                SyncIDToolStripMenuItem3.Visible = False  'hide it
            End If
            If (gbAvailableIDTypes And eIDType.FSID) = 0 Then
                If SyncIDToolStripMenuItem4.Checked = True Then
                    SyncIDToolStripMenuItem4.Checked = False
                End If

                SyncIDToolStripMenuItem4.Visible = False  'hide it
            End If
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Sets or clears the AlternateID bit in the shared mask depending on the item's Checked state,
    ''' saves the mask with MCommon.SystemDBAltIDTypeSet, then calls FillGrid so the column
    ''' visibility follows the new mask.
    ''' </summary>
    Private Sub ShowAlternateIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAlternateIDToolStripMenuItem.Click
        If ShowAlternateIDToolStripMenuItem.Checked = True Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.AlternateID
        Else
            ' To clear the bit the mask is ANDed with gbAvailableIDTypes minus the flag. For
            ' example, with available types 13 and flag 4 the AND mask is 9, so the flag is
            ' dropped along with any bit not among the available types; if the flag is not
            ' available, the AND just limits the mask to the available types.
            gbAlternateIDType = gbAlternateIDType And IIf((gbAvailableIDTypes And eIDType.AlternateID) > 0, gbAvailableIDTypes - eIDType.AlternateID, gbAvailableIDTypes)
        End If
        MCommon.SystemDBAltIDTypeSet(gbAlternateIDType)
        FillGrid()
    End Sub

    ''' <summary>
    ''' Same set, clear, save and refresh pattern as the AlternateID item, applied to the RIN bit
    ''' that controls the SyncID column.
    ''' </summary>
    Private Sub SyncIDToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncIDToolStripMenuItem1.Click
        If SyncIDToolStripMenuItem1.Checked = True Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.RIN
        Else
            gbAlternateIDType = gbAlternateIDType And IIf((gbAvailableIDTypes And eIDType.RIN) > 0, gbAvailableIDTypes - eIDType.RIN, gbAvailableIDTypes)
        End If
        MCommon.SystemDBAltIDTypeSet(gbAlternateIDType)
        'refresh grid
        FillGrid()
    End Sub

    ''' <summary>
    ''' Same pattern for the UserRef bit, which controls the SyncID2 column in FillGrid.
    ''' </summary>
    Private Sub SyncIDToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncIDToolStripMenuItem2.Click
        If SyncIDToolStripMenuItem2.Checked = True Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.UserRef
        Else
            gbAlternateIDType = gbAlternateIDType And IIf((gbAvailableIDTypes And eIDType.UserRef) > 0, gbAvailableIDTypes - eIDType.UserRef, gbAvailableIDTypes)
        End If
        MCommon.SystemDBAltIDTypeSet(gbAlternateIDType)
        'refresh grid
        FillGrid()
    End Sub

    ''' <summary>
    ''' Same pattern for the AFN bit, which controls the SyncID3 column in FillGrid.
    ''' </summary>
    Private Sub SyncIDToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncIDToolStripMenuItem3.Click
        If SyncIDToolStripMenuItem3.Checked = True Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.AFN
        Else
            gbAlternateIDType = gbAlternateIDType And IIf((gbAvailableIDTypes And eIDType.AFN) > 0, gbAvailableIDTypes - eIDType.AFN, gbAvailableIDTypes)
        End If
        MCommon.SystemDBAltIDTypeSet(gbAlternateIDType)
        'refresh grid
        FillGrid()
    End Sub

    ''' <summary>
    ''' Same pattern for the FSID bit, which controls the SyncID4 column in FillGrid.
    ''' </summary>
    Private Sub SyncIDToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncIDToolStripMenuItem4.Click
        If SyncIDToolStripMenuItem4.Checked = True Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.FSID
        Else
            gbAlternateIDType = gbAlternateIDType And IIf((gbAvailableIDTypes And eIDType.FSID) > 0, gbAvailableIDTypes - eIDType.FSID, gbAvailableIDTypes)
        End If
        MCommon.SystemDBAltIDTypeSet(gbAlternateIDType)
        'refresh grid
        FillGrid()
    End Sub

    ''' <summary>
    ''' Restores the saved view only after the form is shown, once FillGrid has already built the
    ''' columns during ShowModal, and then moves focus into the grid tool strip.
    ''' </summary>
    Private Sub frmLink_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        GridToolStripView1.ViewRestore(mstrMode)
        GridToolStripView1.SetFocus()
    End Sub

    ''' <summary>
    ''' Space toggles the Select value of the current row between 0 and 1, giving a keyboard route
    ''' to the same checkbox that btnLink_Click reads.
    ''' </summary>
    Private Sub grdMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMain.KeyUp
        Dim iRow As Integer
        Dim grw As Janus.Windows.GridEX.GridEXRow
        ' Focus() returns True when the grid holds or takes focus, so the toggle happens only when
        ' the grid is focused.
        If grdMain.Focus() Then
            If e.KeyCode = Keys.Space Then
                'toggle the select checkbox of the current row
                iRow = grdMain.Row
                ' A negative row index means no current row, so there is nothing to toggle.
                If iRow < 0 Then
                Else
                    grw = grdMain.GetRow(iRow)
                    If grw.Cells("Select").Value = 1 Then
                        grw.Cells("Select").Value = 0
                    Else
                        grw.Cells("Select").Value = 1
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Reapplies column widths on every form resize using the same mode choice as FillGrid, except
    ''' while mResizingMode shows that a People width update is already running.
    ''' </summary>
    Private Sub frmLink_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If mResizingMode Then
            Exit Sub
        End If
        If mstrMode = "People" Then
            SetPeopleGridColumnWidth(False)
        ElseIf mstrMode = "Business" Then
            SetBusinessGridColumnWidth(False)
        Else
            grdMain.AutoSizeColumns()
        End If
    End Sub
End Class
