' Prepares and shows a modal dialog for exporting one item (document, image, person, source or
' repository) to an external genealogy database file. ShowModal first settles the file type, using
' the GEDCOM header to reclassify some files. It then creates the matching access object in
' _ExternalDBAccess and opens the file. The opened object is passed into a new CSyncExport, whose
' flags and records drive the radio buttons, checkboxes, tree data sources and tab visibility.
' CloozCellWidgetCreator is the cell-widget factory for five of the virtual trees. Any early exit
' returns before ShowDialog, so the form is never displayed in those cases.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Infralution.Controls.VirtualTree

Partial Public Class frmEventTransfer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns without showing the form if the file type has no access class, the external file
    ''' fails to open, or insyncdb comes back False. expType decides which trees are loaded and
    ''' which tabs are hidden, and DocType only feeds the title text.
    ''' </summary>
    Public Sub ShowModal(ByVal itemID As Integer, ByVal expType As CSyncExport.SyncExportType, ByVal DocType As CBLDoc.DocTypeEnum, ByVal syncfilepath As String, ByVal syncfiletype As modOpenDatabase.eFileInterfaceType)
        ' Every tree except vtFamilies gets the same widget factory, assigned before any
        ' DataSource is attached further down.
        vtEvents.CellWidgetCreator = AddressOf CloozCellWidgetCreator
        vtSource.CellWidgetCreator = AddressOf CloozCellWidgetCreator
        vtRepos.CellWidgetCreator = AddressOf CloozCellWidgetCreator
        vtImage.CellWidgetCreator = AddressOf CloozCellWidgetCreator
        vtPeople.CellWidgetCreator = AddressOf CloozCellWidgetCreator


        ' A GEDCOM file reported as coming from FTM or Family Historian is switched to that
        ' program's type, so the Select Case below picks its access class. The two globals are
        ' updated to the same type. Any other or empty source name leaves the type as GEDCOM.
        If syncfiletype = modOpenDatabase.eFileInterfaceType.GEDCOM Then
            Dim gedsrc As Object
            ' gedsrc is an Object, so under Option Strict Off the comparisons with string literals
            ' below are late-bound.
            gedsrc = MGEDCommon.GetGedSource(syncfilepath)
            If Not String.IsNullOrEmpty(gedsrc) Then
                If gedsrc = "FTM" Then
                    syncfiletype = modOpenDatabase.eFileInterfaceType.FTM
                    gbSyncFileRefType = modOpenDatabase.eFileInterfaceType.FTM
                    gbPrimeSyncFileType = modOpenDatabase.eFileInterfaceType.FTM
                ElseIf gedsrc = "FAMILY_HISTORIAN" Then
                    syncfiletype = modOpenDatabase.eFileInterfaceType.FHist
                    gbSyncFileRefType = modOpenDatabase.eFileInterfaceType.FHist
                    gbPrimeSyncFileType = modOpenDatabase.eFileInterfaceType.FHist
                End If
            End If
        End If

        ' Each case sets the display name, which is reused in radio labels and a people-tree
        ' column caption, and creates the access object that CSyncExport will use.
        Select Case syncfiletype

            Case modOpenDatabase.eFileInterfaceType.AncQuest
                _ExtAppName = "Ancestral Quest"
                _ExternalDBAccess = New cAQDataAccess() 'create instance of Interface to Ancestral Quest

            Case modOpenDatabase.eFileInterfaceType.FTM
                _ExtAppName = "Family Tree Maker"
                _ExternalDBAccess = New cFTMDataAccess() 'create instance of Interface to FamilyTreeMaker

            Case modOpenDatabase.eFileInterfaceType.GEDCOM
                _ExtAppName = "External Program"
                _ExternalDBAccess = New cGEDCOMDataAccess() 'create instance of Interface to GEDCOM Database

            Case modOpenDatabase.eFileInterfaceType.TMG
                _ExtAppName = "TMG"
                _ExternalDBAccess = New cTMGDataAccess() 'create instance of Interface to TMG Database

            Case modOpenDatabase.eFileInterfaceType.Legacy
                _ExtAppName = "Legacy"
                _ExternalDBAccess = New cLegacyDataAccess() 'create instance of Interface to Legacy Database

            Case modOpenDatabase.eFileInterfaceType.RootsMagic
                _ExtAppName = "RootsMagic"
                _ExternalDBAccess = New cRMDataAccess() 'create instance of Interface to RootsMagic Database

            Case modOpenDatabase.eFileInterfaceType.FHist
                _ExtAppName = "Family Historian"
                _ExternalDBAccess = New cFHDataAccess() 'create instance of Interface to Family Historian
            ' An unrecognised type leaves _ExternalDBAccess as Nothing, warns the user, and leaves
            ' before Open would be called on it.
            Case Else
                _ExtAppName = ""
                _ExternalDBAccess = Nothing
                MessageBox.Show("No external file set as 'Primary'.", "Document Export", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
        End Select

        ' The file must be opened before CSyncExport is built, because the constructor receives
        ' this access object. A failed open exits without any message from this method.
        If Not _ExternalDBAccess.Open(syncfilepath) Then
            Exit Sub
        End If

        ' The value is read from the settings table under "AltID Export" and later passed into
        ' CSyncExport.
        _AdvancedExport = MSettings.ghtSettings("AltID Export")
        SetAdvancedExport()
        ' Only Legacy files query the database version, and the return value is not kept here.
        If syncfiletype = modOpenDatabase.eFileInterfaceType.Legacy Then
            _ExternalDBAccess.GetDBVersion()
        End If

        'set the Item ID and Doctype
        _itemID = itemID
        _docType = DocType
        _exportType = expType

        'open the form
        Dim insyncdb = True
        ' insyncdb starts True and is tested on the next line. If it is False after construction,
        ' the method exits without showing the form.
        _cSyncExport = New CSyncExport(_itemID, _exportType, _docType, _ExternalDBAccess, insyncdb, False, _AdvancedExport)
        If Not insyncdb Then Exit Sub

        ' This is only a warning, and the dialog still opens. "And" evaluates both operands, which
        ' is harmless here.
        If _cSyncExport.Events.Count = 0 And _exportType = CSyncExport.SyncExportType.Document Then
            MessageBox.Show("No exportable events could be determined.", "Document Export", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        cbIncludeRepos.Checked = _cSyncExport.IncRepos
        cbIncludeSource.Checked = _cSyncExport.IncSource

        radioUseExternalSrc.Checked = _cSyncExport.UseExternalSource
        radioUseExternalSrc.Text = String.Format("Use existing {0} source", _ExtAppName)
        ' The two source radios are kept as complements, so exactly one is checked.
        radioNewExternalSrc.Checked = Not radioUseExternalSrc.Checked
        radioNewExternalSrc.Text = String.Format("Create new {0} source from information below", _ExtAppName)

        radioUseExternalRepos.Checked = _cSyncExport.UseExternalRepos
        radioUseExternalRepos.Text = String.Format("Use existing {0} repository", _ExtAppName)
        radioNewExternalRepos.Text = String.Format("Create new {0} repository from information below", _ExtAppName)

        ' The source choice appears only when CSyncExport found a matching external source, and
        ' its title is shown in the label.
        If _cSyncExport.UseExternalSource Then
            lblExternalSrc.Text = _cSyncExport.ExternalSource.LegacySrcTitle
            radioUseExternalSrc.Enabled = True
            radioUseExternalSrc.Visible = True
            radioNewExternalSrc.Enabled = True
            radioNewExternalSrc.Visible = True
            lblExternalSrc.Visible = True
        Else
            lblExternalSrc.Text = ""
            radioUseExternalSrc.Enabled = False
            radioUseExternalSrc.Visible = False
            radioNewExternalSrc.Enabled = False
            radioNewExternalSrc.Visible = False
            lblExternalSrc.Visible = False

        End If
        If _cSyncExport.UseExternalRepos Then
            lblExternalRepos.Text = _cSyncExport.ExternalRepos.AddrName
            radioUseExternalRepos.Enabled = True
            radioUseExternalRepos.Visible = True
            radioNewExternalRepos.Enabled = True
            radioNewExternalRepos.Visible = True
        Else
            lblExternalRepos.Text = ""
            radioUseExternalRepos.Enabled = False
            radioUseExternalRepos.Visible = False
            radioNewExternalRepos.Enabled = False
            radioNewExternalRepos.Visible = False
        End If

        ' This runs after the block above, so a local source ID of zero or less hides the source
        ' radios even when an external match exists. For example, SourceID = 0 with
        ' UseExternalSource True still ends with the radios hidden and the include checkbox
        ' disabled.
        If _cSyncExport.Source.SourceID <= 0 Then
            radioUseExternalSrc.Enabled = False
            radioUseExternalSrc.Visible = False
            radioNewExternalSrc.Enabled = False
            radioNewExternalSrc.Visible = False
            lblExternalSrc.Visible = False
            cbIncludeSource.Enabled = False
        End If

        ' A repository with no name only disables its controls. Unlike the source case above,
        ' nothing is hidden.
        If String.IsNullOrEmpty(_cSyncExport.Repository.AddrName) Then
            radioUseExternalRepos.Enabled = False
            radioNewExternalRepos.Enabled = False
            cbIncludeRepos.Enabled = False
        End If

        'load event, source, and repository virtual tree

        If _exportType = CSyncExport.SyncExportType.Document Then
            ' Each tree gets a root cEventTreeRecord with -1 IDs, and its tree-type argument
            ' selects which rows the tree shows. The Suspend and Resume calls bracket the
            ' DataSource change.
            vtEvents.SuspendLayout()
            'attach event/source tree data
            Dim eventtreefield As New cEventTreeRecord(-1, -1, 0, 0, "", MTreeLogic.eEventTreeType.Document, -1, -1)
            vtEvents.DataSource = eventtreefield
            vtEvents.ResumeLayout()
            vtEvents.PerformLayout()
        End If

        If _exportType = CSyncExport.SyncExportType.Image Then
            vtImage.SuspendLayout()
            'attach event/source tree data
            Dim eventtreefield As New cEventTreeRecord(-1, -1, 0, 0, "", MTreeLogic.eEventTreeType.PhotoImage, -1, -1)
            vtImage.DataSource = eventtreefield
            vtImage.ResumeLayout()
            vtImage.PerformLayout()
        End If

        ' Trees loaded per export type: Document loads events, people, source, repository and
        ' families. Image loads image and people, Person loads people only, Source loads source
        ' and repository, and Repository loads repository only.
        If _exportType = CSyncExport.SyncExportType.Document Or _exportType = CSyncExport.SyncExportType.Image Or _exportType = CSyncExport.SyncExportType.Person Then
            vtPeople.SuspendLayout()
            'attach event/source tree data
            Dim peopletreefield As New cEventTreeRecord(-1, -1, 0, 0, "", MTreeLogic.eEventTreeType.People, -1, -1)
            vtPeople.DataSource = peopletreefield
            'set column header
            For Each vtcol As Infralution.Controls.VirtualTree.Column In vtPeople.Columns
                ' The column is found by name rather than index. Its caption names the target
                ' program, for example "Current RootsMagic Value".
                If vtcol.Name = "colPeople4" Then
                    vtcol.Caption = String.Format("Current {0} Value", _ExtAppName)
                End If
            Next vtcol
            vtPeople.ResumeLayout()
            vtPeople.PerformLayout()
        End If

        If _exportType = CSyncExport.SyncExportType.Document Or _exportType = CSyncExport.SyncExportType.Source Then
            vtSource.SuspendLayout()
            'attach event/source tree data
            Dim sourcetreefield As New cEventTreeRecord(-1, -1, 0, 0, "", MTreeLogic.eEventTreeType.Source, -1, -1)
            vtSource.DataSource = sourcetreefield
            vtSource.ResumeLayout()
            vtSource.PerformLayout()
        End If
        If _exportType = CSyncExport.SyncExportType.Document Or _exportType = CSyncExport.SyncExportType.Source Or _exportType = CSyncExport.SyncExportType.Repository Then
            vtRepos.SuspendLayout()
            'attach event/source tree data
            Dim repostreefield As New cEventTreeRecord(-1, -1, 0, 0, "", MTreeLogic.eEventTreeType.Repository, -1, -1)
            vtRepos.DataSource = repostreefield
            vtRepos.ResumeLayout()
            vtRepos.PerformLayout()
        End If

        'attach family/person multi-select list
        If _exportType = CSyncExport.SyncExportType.Document Then
            vtFamilies.SuspendLayout()
            ' The families list uses its own widget factory and binds straight to the export's
            ' FamilyList, not to a cEventTreeRecord root.
            vtFamilies.CellWidgetCreator = AddressOf FamiliesCellWidgetCreator
            vtFamilies.DataSource = _cSyncExport.FamilyList
            vtFamilies.ResumeLayout()
            vtFamilies.PerformLayout()
        End If
        ' This flag is reset on every call, whatever the export type.
        _bViewedFamilies = False


        'populate doc fields
        Select Case _exportType
            Case CSyncExport.SyncExportType.Document
                Me.Text = "Document Export"
                Label1.Visible = True
                Dim docName As String = DocNameStr(_docType)
                Dim lstr As String = ""
                ' The string comparison > "" is True only for non-empty text, so empty parts add
                ' nothing. For example, Year 1880, DocNameStr giving "Census", location "Ohio" and
                ' file ID "A12" produce "1880 Census, Ohio    [A12]".
                If _cSyncExport.DocLocation > "" Then lstr = String.Format(", {0}", _cSyncExport.DocLocation)
                Dim tstr As String = ""
                If _cSyncExport.Document.PersonalFileID > "" Then tstr = String.Format("    [{0}]", _cSyncExport.Document.PersonalFileID)
                lblDocTitle.Text = String.Format("{0} {1}{2}{3}", _cSyncExport.Document.Year, docName, lstr, tstr)
                ' Document export keeps every tab except the image tab.
                ImageTabPage.TabVisible = False
            ' Image export builds the same title as Document but leaves only the people and image
            ' tabs visible.
            Case CSyncExport.SyncExportType.Image
                Me.Text = "Image Export"
                Label1.Visible = True
                EventTabPage.TabVisible = False
                SourceTabPage.TabVisible = False
                ReposTabPage.TabVisible = False
                FamiliesTabPage.TabVisible = False
                Dim docName As String = DocNameStr(_docType)
                Dim lstr As String = ""
                If _cSyncExport.DocLocation > "" Then lstr = String.Format(", {0}", _cSyncExport.DocLocation)
                Dim tstr As String = ""
                If _cSyncExport.Document.PersonalFileID > "" Then tstr = String.Format("    [{0}]", _cSyncExport.Document.PersonalFileID)
                lblDocTitle.Text = String.Format("{0} {1}{2}{3}", _cSyncExport.Document.Year, docName, lstr, tstr)
            ' Person export shows no document title and leaves only the people tab.
            Case CSyncExport.SyncExportType.Person
                Me.Text = "Person Export"
                Label1.Visible = False
                lblDocTitle.Text = ""
                ImageTabPage.TabVisible = False
                EventTabPage.TabVisible = False
                SourceTabPage.TabVisible = False
                ReposTabPage.TabVisible = False
                FamiliesTabPage.TabVisible = False
            ' Repository export hides every listed tab except the repository tab.
            Case CSyncExport.SyncExportType.Repository
                Me.Text = "Repository Export"
                Label1.Visible = False
                lblDocTitle.Text = ""
                PeopleTabPage.TabVisible = False
                ImageTabPage.TabVisible = False
                EventTabPage.TabVisible = False
                SourceTabPage.TabVisible = False
                FamiliesTabPage.TabVisible = False
            ' Source export keeps both the source and repository tabs, matching the two trees
            ' loaded for it above.
            Case CSyncExport.SyncExportType.Source
                Me.Text = "Source Export"
                Label1.Visible = False
                lblDocTitle.Text = ""
                PeopleTabPage.TabVisible = False
                ImageTabPage.TabVisible = False
                EventTabPage.TabVisible = False
                FamiliesTabPage.TabVisible = False
        End Select

        ' The label shows the path as passed in, even when the GEDCOM check changed the file type.
        lblExportFilePath.Text = syncfilepath

        ' These null checks cover trees that may have no root row, for example trees not loaded
        ' for this export type. vtImage and vtFamilies are not collapsed here.
        If Not vtEvents.RootRow Is Nothing Then vtEvents.RootRow.CollapseChildren(False)
        If Not vtPeople.RootRow Is Nothing Then vtPeople.RootRow.CollapseChildren(False)
        If Not vtSource.RootRow Is Nothing Then vtSource.RootRow.CollapseChildren(False)
        If Not vtRepos.RootRow Is Nothing Then vtRepos.RootRow.CollapseChildren(False)

        ' ShowDialog blocks until the form closes, so ShowModal returns only after the user
        ' finishes with the dialog.
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' The virtual tree calls this for each row and column pair and receives a new CloozCellWidget
    ''' for it. The result is returned through assignment to the function name.
    ''' </summary>
    Function CloozCellWidgetCreator(ByVal arowWidget As Infralution.Controls.VirtualTree.RowWidget, ByVal acolumn As Infralution.Controls.VirtualTree.Column) As Infralution.Controls.VirtualTree.CellWidget
        Dim cwEventCellWidget As Infralution.Controls.VirtualTree.CellWidget = New CloozCellWidget(arowWidget, acolumn)
        CloozCellWidgetCreator = cwEventCellWidget
    End Function

End Class
