Partial Class frmEventTransfer
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.colName = New Infralution.Controls.VirtualTree.Column
        Me.colBMD = New Infralution.Controls.VirtualTree.Column
        Me.colDocumentRole = New Infralution.Controls.VirtualTree.Column
        Me.colFamilyPsn = New Infralution.Controls.VirtualTree.Column
        Me.ParentChildCombo = New Infralution.Controls.VirtualTree.CellEditor
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.colID = New Infralution.Controls.VirtualTree.Column
        Me.colRIN = New Infralution.Controls.VirtualTree.Column
        Me.BottomPanel = New System.Windows.Forms.Panel
        Me.btnShowSuggestions = New Janus.Windows.EditControls.UIButton
        Me.btnFamily = New Janus.Windows.EditControls.UIButton
        Me.btnExport = New Janus.Windows.EditControls.UIButton
        Me.btnClose = New Janus.Windows.EditControls.UIButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblDocTitle = New System.Windows.Forms.Label
        Me.lblExport = New System.Windows.Forms.Label
        Me.lblExportFilePath = New System.Windows.Forms.Label
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab
        Me.PeopleTabPage = New Janus.Windows.UI.Tab.UITabPage
        Me.vtPeople = New Clooz.CloozVirtualTree
        Me.colPeople1 = New Infralution.Controls.VirtualTree.Column
        Me.colPeople4 = New Infralution.Controls.VirtualTree.Column
        Me.colPeople2 = New Infralution.Controls.VirtualTree.Column
        Me.UnivTextEditor2 = New Infralution.Controls.VirtualTree.CellEditor
        Me.UniversalEditBox2 = New Infralution.Controls.UniversalEditBox
        Me.PeoplePrefixCol = New Infralution.Controls.VirtualTree.Column
        Me.CellEditorPeople = New Infralution.Controls.VirtualTree.CellEditor
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.colPeople3 = New Infralution.Controls.VirtualTree.Column
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AdvancedOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EventTabPage = New Janus.Windows.UI.Tab.UITabPage
        Me.vtEvents = New Clooz.CloozVirtualTree
        Me.colMain1 = New Infralution.Controls.VirtualTree.Column
        Me.colMain2 = New Infralution.Controls.VirtualTree.Column
        Me.UnivTextEditor = New Infralution.Controls.VirtualTree.CellEditor
        Me.UniversalEditBox1 = New Infralution.Controls.UniversalEditBox
        Me.PrefixCol = New Infralution.Controls.VirtualTree.Column
        Me.CellEditorEvt = New Infralution.Controls.VirtualTree.CellEditor
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.ExTextEditor = New Infralution.Controls.VirtualTree.CellEditor
        Me.TextEditBox1 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.ImageTabPage = New Janus.Windows.UI.Tab.UITabPage
        Me.vtImage = New Clooz.CloozVirtualTree
        Me.Column1 = New Infralution.Controls.VirtualTree.Column
        Me.Column2 = New Infralution.Controls.VirtualTree.Column
        Me.CellEditor3 = New Infralution.Controls.VirtualTree.CellEditor
        Me.UniversalEditBox5 = New Infralution.Controls.UniversalEditBox
        Me.Column3 = New Infralution.Controls.VirtualTree.Column
        Me.ChkbxEditor4 = New Infralution.Controls.VirtualTree.CellEditor
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.ExImageEditor = New Infralution.Controls.VirtualTree.CellEditor
        Me.EditBox4 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.SourceTabPage = New Janus.Windows.UI.Tab.UITabPage
        Me.grpboxLegacy = New Janus.Windows.EditControls.UIGroupBox
        Me.radioUseExternalSrc = New Janus.Windows.EditControls.UIRadioButton
        Me.radioNewExternalSrc = New Janus.Windows.EditControls.UIRadioButton
        Me.lblExternalSrc = New System.Windows.Forms.Label
        Me.vtSource = New Clooz.CloozVirtualTree
        Me.colSrcMain1 = New Infralution.Controls.VirtualTree.Column
        Me.colSrc2 = New Infralution.Controls.VirtualTree.Column
        Me.CellEditor1 = New Infralution.Controls.VirtualTree.CellEditor
        Me.UniversalEditBox3 = New Infralution.Controls.UniversalEditBox
        Me.SrcPrefixCol = New Infralution.Controls.VirtualTree.Column
        Me.ChkBoxEditor2 = New Infralution.Controls.VirtualTree.CellEditor
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.ExTextEdit2 = New Infralution.Controls.VirtualTree.CellEditor
        Me.EditBox1 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cbIncludeSource = New System.Windows.Forms.CheckBox
        Me.ReposTabPage = New Janus.Windows.UI.Tab.UITabPage
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.radioUseExternalRepos = New Janus.Windows.EditControls.UIRadioButton
        Me.radioNewExternalRepos = New Janus.Windows.EditControls.UIRadioButton
        Me.lblExternalRepos = New System.Windows.Forms.Label
        Me.vtRepos = New Clooz.CloozVirtualTree
        Me.colReposMain1 = New Infralution.Controls.VirtualTree.Column
        Me.colRepos2 = New Infralution.Controls.VirtualTree.Column
        Me.CellEditor2 = New Infralution.Controls.VirtualTree.CellEditor
        Me.UniversalEditBox4 = New Infralution.Controls.UniversalEditBox
        Me.ReposPrefixCol = New Infralution.Controls.VirtualTree.Column
        Me.ChkBoxEditor4 = New Infralution.Controls.VirtualTree.CellEditor
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.ExEditor4 = New Infralution.Controls.VirtualTree.CellEditor
        Me.EditBox2 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cbIncludeRepos = New System.Windows.Forms.CheckBox
        Me.FamiliesTabPage = New Janus.Windows.UI.Tab.UITabPage
        Me.vtFamilies = New Clooz.CloozVirtualTree
        Me.vtContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddPersonMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemovePersonMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.AddFamilyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveFamilyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.EditAltIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ObjectRowBinding2 = New Infralution.Controls.VirtualTree.ObjectRowBinding
        Me.ObjectRowBinding1 = New Infralution.Controls.VirtualTree.ObjectRowBinding
        Me.rowBindingcFamilyMember = New Infralution.Controls.VirtualTree.ObjectRowBinding
        Me.lblItalics = New System.Windows.Forms.Label
        Me.lblAdvancedExport = New System.Windows.Forms.Label
        Me.BottomPanel.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.PeopleTabPage.SuspendLayout()
        CType(Me.vtPeople, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.EventTabPage.SuspendLayout()
        CType(Me.vtEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ImageTabPage.SuspendLayout()
        CType(Me.vtImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SourceTabPage.SuspendLayout()
        CType(Me.grpboxLegacy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpboxLegacy.SuspendLayout()
        CType(Me.vtSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ReposTabPage.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.vtRepos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FamiliesTabPage.SuspendLayout()
        CType(Me.vtFamilies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.vtContextMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'colName
        '
        Me.colName.Caption = "Name"
        Me.colName.DataField = "Name"
        Me.colName.Hidable = False
        Me.colName.MinWidth = 150
        Me.colName.Name = "colName"
        Me.colName.Sortable = False
        Me.colName.Width = 180
        '
        'colBMD
        '
        Me.colBMD.AccessibleName = "Birth/Marriage/Death Dates"
        Me.colBMD.Caption = "Birth/Marriage/Death Dates"
        Me.colBMD.MinWidth = 50
        Me.colBMD.Name = "colBMD"
        Me.colBMD.Width = 200
        '
        'colDocumentRole
        '
        Me.colDocumentRole.Caption = "Role (in document)"
        Me.colDocumentRole.DataField = "DocumentRole"
        Me.colDocumentRole.MinWidth = 100
        Me.colDocumentRole.Name = "colDocumentRole"
        Me.colDocumentRole.Sortable = False
        Me.colDocumentRole.Width = 160
        '
        'colFamilyPsn
        '
        Me.colFamilyPsn.Caption = "Parent/Child"
        Me.colFamilyPsn.CellEditor = Me.ParentChildCombo
        Me.colFamilyPsn.CellStyle.HorzAlignment = System.Drawing.StringAlignment.Center
        Me.colFamilyPsn.DataField = "FamilyPsn"
        Me.colFamilyPsn.Hidable = False
        Me.colFamilyPsn.Movable = False
        Me.colFamilyPsn.Name = "colFamilyPsn"
        Me.colFamilyPsn.Sortable = False
        Me.colFamilyPsn.Width = 80
        '
        'ParentChildCombo
        '
        Me.ParentChildCombo.Control = Me.ComboBox1
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Visible = False
        '
        'colID
        '
        Me.colID.Caption = "Clooz ID"
        Me.colID.CellStyle.HorzAlignment = System.Drawing.StringAlignment.Center
        Me.colID.DataField = "ID"
        Me.colID.MinWidth = 60
        Me.colID.Name = "colID"
        Me.colID.Sortable = False
        Me.colID.Width = 70
        '
        'colRIN
        '
        Me.colRIN.Caption = "RIN"
        Me.colRIN.CellStyle.HorzAlignment = System.Drawing.StringAlignment.Center
        Me.colRIN.DataField = "RIN"
        Me.colRIN.Name = "colRIN"
        Me.colRIN.Sortable = False
        Me.colRIN.Width = 65
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.btnShowSuggestions)
        Me.BottomPanel.Controls.Add(Me.btnFamily)
        Me.BottomPanel.Controls.Add(Me.btnExport)
        Me.BottomPanel.Controls.Add(Me.btnClose)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 482)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(802, 49)
        Me.BottomPanel.TabIndex = 0
        '
        'btnShowSuggestions
        '
        Me.btnShowSuggestions.Location = New System.Drawing.Point(122, 13)
        Me.btnShowSuggestions.Name = "btnShowSuggestions"
        Me.btnShowSuggestions.Size = New System.Drawing.Size(151, 23)
        Me.btnShowSuggestions.TabIndex = 3
        Me.btnShowSuggestions.Text = "Show Suggested Family(s)"
        Me.btnShowSuggestions.ToolTipText = "Inserts families indicated by the document data"
        Me.btnShowSuggestions.Visible = False
        '
        'btnFamily
        '
        Me.btnFamily.Location = New System.Drawing.Point(22, 13)
        Me.btnFamily.Name = "btnFamily"
        Me.btnFamily.Size = New System.Drawing.Size(75, 23)
        Me.btnFamily.TabIndex = 2
        Me.btnFamily.Text = "Add Family"
        Me.btnFamily.ToolTipText = "Start a new family group"
        Me.btnFamily.Visible = False
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(301, 13)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 1
        Me.btnExport.Text = "Export"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(427, 13)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Document:"
        '
        'lblDocTitle
        '
        Me.lblDocTitle.AutoSize = True
        Me.lblDocTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocTitle.Location = New System.Drawing.Point(90, 7)
        Me.lblDocTitle.Name = "lblDocTitle"
        Me.lblDocTitle.Size = New System.Drawing.Size(51, 17)
        Me.lblDocTitle.TabIndex = 4
        Me.lblDocTitle.Text = "Label4"
        '
        'lblExport
        '
        Me.lblExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblExport.AutoSize = True
        Me.lblExport.Location = New System.Drawing.Point(19, 445)
        Me.lblExport.Name = "lblExport"
        Me.lblExport.Size = New System.Drawing.Size(59, 13)
        Me.lblExport.TabIndex = 6
        Me.lblExport.Text = "Export File:"
        '
        'lblExportFilePath
        '
        Me.lblExportFilePath.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblExportFilePath.AutoSize = True
        Me.lblExportFilePath.Location = New System.Drawing.Point(82, 445)
        Me.lblExportFilePath.Name = "lblExportFilePath"
        Me.lblExportFilePath.Size = New System.Drawing.Size(69, 13)
        Me.lblExportFilePath.TabIndex = 7
        Me.lblExportFilePath.Text = "c:\something"
        '
        'UiTab1
        '
        Me.UiTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiTab1.Controls.Add(Me.PeopleTabPage)
        Me.UiTab1.Controls.Add(Me.EventTabPage)
        Me.UiTab1.Controls.Add(Me.ImageTabPage)
        Me.UiTab1.Controls.Add(Me.SourceTabPage)
        Me.UiTab1.Controls.Add(Me.ReposTabPage)
        Me.UiTab1.Controls.Add(Me.FamiliesTabPage)
        Me.UiTab1.Location = New System.Drawing.Point(12, 44)
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Size = New System.Drawing.Size(787, 397)
        Me.UiTab1.TabIndex = 10
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.PeopleTabPage, Me.EventTabPage, Me.ImageTabPage, Me.SourceTabPage, Me.ReposTabPage, Me.FamiliesTabPage})
        '
        'PeopleTabPage
        '
        Me.PeopleTabPage.Controls.Add(Me.vtPeople)
        Me.PeopleTabPage.Location = New System.Drawing.Point(1, 21)
        Me.PeopleTabPage.Name = "PeopleTabPage"
        Me.PeopleTabPage.Size = New System.Drawing.Size(783, 373)
        Me.PeopleTabPage.TabIndex = 0
        Me.PeopleTabPage.Text = "People"
        Me.PeopleTabPage.ToolTipText = "The people included in the document you selected."
        '
        'vtPeople
        '
        Me.vtPeople.AllowDrop = False
        Me.vtPeople.AllowIndividualRowResize = False
        Me.vtPeople.AllowMultiSelect = False
        Me.vtPeople.AllowRowResize = False
        Me.vtPeople.AllowUserPinnedColumns = False
        Me.vtPeople.AllowUserShowHideColumns = False
        Me.vtPeople.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vtPeople.Columns.Add(Me.colPeople1)
        Me.vtPeople.Columns.Add(Me.colPeople4)
        Me.vtPeople.Columns.Add(Me.colPeople2)
        Me.vtPeople.Columns.Add(Me.PeoplePrefixCol)
        Me.vtPeople.Columns.Add(Me.colPeople3)
        Me.vtPeople.ContextMenuStrip = Me.ContextMenuStrip1
        Me.vtPeople.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vtPeople.EditOnKeyPress = True
        Me.vtPeople.Editors.Add(Me.UnivTextEditor2)
        Me.vtPeople.Editors.Add(Me.CellEditorPeople)
        Me.vtPeople.HeaderStyle.BorderSide = System.Windows.Forms.Border3DSide.Right
        Me.vtPeople.HeaderStyle.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.vtPeople.HeaderStyle.BorderWidth = 1
        Me.vtPeople.HeaderStyle.WordWrap = True
        Me.vtPeople.Location = New System.Drawing.Point(0, 0)
        Me.vtPeople.MainColumn = Me.colPeople1
        Me.vtPeople.Name = "vtPeople"
        Me.vtPeople.PrefixColumn = Me.PeoplePrefixCol
        Me.vtPeople.ShowRootRow = False
        Me.vtPeople.Size = New System.Drawing.Size(783, 373)
        Me.vtPeople.StyleTemplate = Infralution.Controls.VirtualTree.StyleTemplate.OutlookExpress
        Me.vtPeople.TabIndex = 8
        Me.vtPeople.UseThemedHeaders = False
        '
        'colPeople1
        '
        Me.colPeople1.AutoFitWeight = 2.0!
        Me.colPeople1.Caption = "Person / Data Types"
        Me.colPeople1.Hidable = False
        Me.colPeople1.MinWidth = 0
        Me.colPeople1.Movable = False
        Me.colPeople1.Name = "colPeople1"
        Me.colPeople1.ShowPinIcon = False
        Me.colPeople1.Sortable = False
        Me.colPeople1.Width = 200
        '
        'colPeople4
        '
        Me.colPeople4.Caption = "Current Legacy Value"
        Me.colPeople4.Hidable = False
        Me.colPeople4.Movable = False
        Me.colPeople4.Name = "colPeople4"
        Me.colPeople4.Sortable = False
        Me.colPeople4.Width = 230
        '
        'colPeople2
        '
        Me.colPeople2.Caption = "Data Values"
        Me.colPeople2.CellEditor = Me.UnivTextEditor2
        Me.colPeople2.Hidable = False
        Me.colPeople2.MinWidth = 0
        Me.colPeople2.Movable = False
        Me.colPeople2.Name = "colPeople2"
        Me.colPeople2.ShowPinIcon = False
        Me.colPeople2.Sortable = False
        Me.colPeople2.Width = 270
        '
        'UnivTextEditor2
        '
        Me.UnivTextEditor2.Control = Me.UniversalEditBox2
        '
        'UniversalEditBox2
        '
        Me.UniversalEditBox2.Location = New System.Drawing.Point(0, 0)
        Me.UniversalEditBox2.Name = "UniversalEditBox2"
        Me.UniversalEditBox2.Size = New System.Drawing.Size(444, 21)
        Me.UniversalEditBox2.TabIndex = 7
        Me.UniversalEditBox2.Visible = False
        '
        'PeoplePrefixCol
        '
        Me.PeoplePrefixCol.Caption = Nothing
        Me.PeoplePrefixCol.CellEditor = Me.CellEditorPeople
        Me.PeoplePrefixCol.Hidable = False
        Me.PeoplePrefixCol.MinWidth = 25
        Me.PeoplePrefixCol.Movable = False
        Me.PeoplePrefixCol.Name = "PeoplePrefixCol"
        Me.PeoplePrefixCol.Resizable = False
        Me.PeoplePrefixCol.Sortable = False
        Me.PeoplePrefixCol.Width = 25
        '
        'CellEditorPeople
        '
        Me.CellEditorPeople.Control = Me.CheckBox3
        Me.CellEditorPeople.DisplayMode = Infralution.Controls.VirtualTree.CellEditorDisplayMode.Always
        Me.CellEditorPeople.UseCellHeight = False
        Me.CellEditorPeople.UseCellWidth = False
        Me.CellEditorPeople.UsesLeftRightKeys = False
        Me.CellEditorPeople.UsesUpDownKeys = False
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(13, 13)
        Me.CheckBox3.TabIndex = 0
        Me.CheckBox3.Visible = False
        '
        'colPeople3
        '
        Me.colPeople3.Caption = "RIN"
        Me.colPeople3.CellEditor = Me.UnivTextEditor2
        Me.colPeople3.Hidable = False
        Me.colPeople3.Movable = False
        Me.colPeople3.Name = "colPeople3"
        Me.colPeople3.ShowPinIcon = False
        Me.colPeople3.Sortable = False
        Me.colPeople3.ToolTip = "Legacy Record Idenitification Number (RIN)"
        Me.colPeople3.Width = 51
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdvancedOptionsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(180, 26)
        '
        'AdvancedOptionsToolStripMenuItem
        '
        Me.AdvancedOptionsToolStripMenuItem.Name = "AdvancedOptionsToolStripMenuItem"
        Me.AdvancedOptionsToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AdvancedOptionsToolStripMenuItem.Text = "Advanced options..."
        '
        'EventTabPage
        '
        Me.EventTabPage.Controls.Add(Me.vtEvents)
        Me.EventTabPage.Location = New System.Drawing.Point(1, 21)
        Me.EventTabPage.Name = "EventTabPage"
        Me.EventTabPage.Size = New System.Drawing.Size(783, 373)
        Me.EventTabPage.TabIndex = 1
        Me.EventTabPage.Text = "Events"
        Me.EventTabPage.ToolTipText = "Events derived from the document you selected."
        '
        'vtEvents
        '
        Me.vtEvents.AllowDrop = False
        Me.vtEvents.AllowIndividualRowResize = False
        Me.vtEvents.AllowMultiSelect = False
        Me.vtEvents.AllowRowResize = False
        Me.vtEvents.AllowUserPinnedColumns = False
        Me.vtEvents.AllowUserShowHideColumns = False
        Me.vtEvents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vtEvents.Columns.Add(Me.colMain1)
        Me.vtEvents.Columns.Add(Me.colMain2)
        Me.vtEvents.Columns.Add(Me.PrefixCol)
        Me.vtEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vtEvents.EditOnKeyPress = True
        Me.vtEvents.Editors.Add(Me.UnivTextEditor)
        Me.vtEvents.Editors.Add(Me.CellEditorEvt)
        Me.vtEvents.Editors.Add(Me.ExTextEditor)
        Me.vtEvents.HeaderStyle.BorderSide = System.Windows.Forms.Border3DSide.Right
        Me.vtEvents.HeaderStyle.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.vtEvents.HeaderStyle.BorderWidth = 1
        Me.vtEvents.HeaderStyle.WordWrap = True
        Me.vtEvents.Location = New System.Drawing.Point(0, 0)
        Me.vtEvents.MainColumn = Me.colMain1
        Me.vtEvents.Name = "vtEvents"
        Me.vtEvents.PrefixColumn = Me.PrefixCol
        Me.vtEvents.ShowRootRow = False
        Me.vtEvents.Size = New System.Drawing.Size(783, 373)
        Me.vtEvents.StyleTemplate = Infralution.Controls.VirtualTree.StyleTemplate.OutlookExpress
        Me.vtEvents.TabIndex = 5
        Me.vtEvents.UseThemedHeaders = False
        '
        'colMain1
        '
        Me.colMain1.AutoFitWeight = 2.0!
        Me.colMain1.Caption = "Event / Parameters"
        Me.colMain1.Hidable = False
        Me.colMain1.MinWidth = 0
        Me.colMain1.Movable = False
        Me.colMain1.Name = "colMain1"
        Me.colMain1.ShowPinIcon = False
        Me.colMain1.Sortable = False
        Me.colMain1.Width = 300
        '
        'colMain2
        '
        Me.colMain2.Caption = "Data Values"
        Me.colMain2.CellEditor = Me.UnivTextEditor
        Me.colMain2.Hidable = False
        Me.colMain2.Movable = False
        Me.colMain2.Name = "colMain2"
        Me.colMain2.ShowPinIcon = False
        Me.colMain2.Sortable = False
        Me.colMain2.Width = 450
        '
        'UnivTextEditor
        '
        Me.UnivTextEditor.Control = Me.UniversalEditBox1
        '
        'UniversalEditBox1
        '
        Me.UniversalEditBox1.Location = New System.Drawing.Point(0, 0)
        Me.UniversalEditBox1.Name = "UniversalEditBox1"
        Me.UniversalEditBox1.Size = New System.Drawing.Size(195, 21)
        Me.UniversalEditBox1.TabIndex = 0
        Me.UniversalEditBox1.Visible = False
        '
        'PrefixCol
        '
        Me.PrefixCol.AutoSizePolicy = Infralution.Controls.VirtualTree.ColumnAutoSizePolicy.AutoIncrease
        Me.PrefixCol.Caption = Nothing
        Me.PrefixCol.CellEditor = Me.CellEditorEvt
        Me.PrefixCol.Hidable = False
        Me.PrefixCol.MaxAutoSizeWidth = 25
        Me.PrefixCol.MinWidth = 25
        Me.PrefixCol.Movable = False
        Me.PrefixCol.Name = "PrefixCol"
        Me.PrefixCol.Resizable = False
        Me.PrefixCol.Sortable = False
        Me.PrefixCol.Width = 25
        '
        'CellEditorEvt
        '
        Me.CellEditorEvt.Control = Me.CheckBox4
        Me.CellEditorEvt.DisplayMode = Infralution.Controls.VirtualTree.CellEditorDisplayMode.Always
        Me.CellEditorEvt.UseCellHeight = False
        Me.CellEditorEvt.UseCellWidth = False
        Me.CellEditorEvt.UsesLeftRightKeys = False
        Me.CellEditorEvt.UsesUpDownKeys = False
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(13, 13)
        Me.CheckBox4.TabIndex = 0
        '
        'ExTextEditor
        '
        Me.ExTextEditor.Control = Me.TextEditBox1
        '
        'TextEditBox1
        '
        Me.TextEditBox1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.TextEditBox1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.TextEditBox1.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.Ellipsis
        Me.TextEditBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextEditBox1.Name = "TextEditBox1"
        Me.TextEditBox1.Size = New System.Drawing.Size(0, 20)
        Me.TextEditBox1.TabIndex = 0
        Me.TextEditBox1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.TextEditBox1.Visible = False
        '
        'ImageTabPage
        '
        Me.ImageTabPage.Controls.Add(Me.vtImage)
        Me.ImageTabPage.Location = New System.Drawing.Point(1, 21)
        Me.ImageTabPage.Name = "ImageTabPage"
        Me.ImageTabPage.Size = New System.Drawing.Size(783, 373)
        Me.ImageTabPage.TabIndex = 5
        Me.ImageTabPage.Text = "Image"
        '
        'vtImage
        '
        Me.vtImage.AllowDrop = False
        Me.vtImage.AllowIndividualRowResize = False
        Me.vtImage.AllowMultiSelect = False
        Me.vtImage.AllowRowResize = False
        Me.vtImage.AllowUserPinnedColumns = False
        Me.vtImage.AllowUserShowHideColumns = False
        Me.vtImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vtImage.Columns.Add(Me.Column1)
        Me.vtImage.Columns.Add(Me.Column2)
        Me.vtImage.Columns.Add(Me.Column3)
        Me.vtImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vtImage.EditOnKeyPress = True
        Me.vtImage.Editors.Add(Me.CellEditor3)
        Me.vtImage.Editors.Add(Me.ChkbxEditor4)
        Me.vtImage.Editors.Add(Me.ExImageEditor)
        Me.vtImage.HeaderStyle.BorderSide = System.Windows.Forms.Border3DSide.Right
        Me.vtImage.HeaderStyle.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.vtImage.HeaderStyle.BorderWidth = 1
        Me.vtImage.HeaderStyle.WordWrap = True
        Me.vtImage.Location = New System.Drawing.Point(0, 0)
        Me.vtImage.MainColumn = Me.Column1
        Me.vtImage.Name = "vtImage"
        Me.vtImage.PrefixColumn = Me.Column3
        Me.vtImage.ShowRootRow = False
        Me.vtImage.Size = New System.Drawing.Size(783, 373)
        Me.vtImage.StyleTemplate = Infralution.Controls.VirtualTree.StyleTemplate.OutlookExpress
        Me.vtImage.TabIndex = 3
        Me.vtImage.UseThemedHeaders = False
        '
        'Column1
        '
        Me.Column1.Caption = "Image Parameters"
        Me.Column1.Hidable = False
        Me.Column1.Movable = False
        Me.Column1.Name = "Column1"
        Me.Column1.ShowPinIcon = False
        Me.Column1.Width = 300
        '
        'Column2
        '
        Me.Column2.Caption = "Data Values"
        Me.Column2.CellEditor = Me.CellEditor3
        Me.Column2.Hidable = False
        Me.Column2.Movable = False
        Me.Column2.Name = "Column2"
        Me.Column2.ShowPinIcon = False
        Me.Column2.Sortable = False
        Me.Column2.Width = 450
        '
        'CellEditor3
        '
        Me.CellEditor3.Control = Me.UniversalEditBox5
        '
        'UniversalEditBox5
        '
        Me.UniversalEditBox5.Location = New System.Drawing.Point(0, 0)
        Me.UniversalEditBox5.Name = "UniversalEditBox5"
        Me.UniversalEditBox5.Size = New System.Drawing.Size(195, 21)
        Me.UniversalEditBox5.TabIndex = 4
        Me.UniversalEditBox5.Visible = False
        '
        'Column3
        '
        Me.Column3.Caption = Nothing
        Me.Column3.CellEditor = Me.ChkbxEditor4
        Me.Column3.Hidable = False
        Me.Column3.MinWidth = 25
        Me.Column3.Movable = False
        Me.Column3.Name = "Column3"
        Me.Column3.ShowPinIcon = False
        Me.Column3.Sortable = False
        Me.Column3.Width = 25
        '
        'ChkbxEditor4
        '
        Me.ChkbxEditor4.Control = Me.CheckBox5
        Me.ChkbxEditor4.DisplayMode = Infralution.Controls.VirtualTree.CellEditorDisplayMode.Always
        Me.ChkbxEditor4.UseCellHeight = False
        Me.ChkbxEditor4.UseCellWidth = False
        Me.ChkbxEditor4.UsesLeftRightKeys = False
        Me.ChkbxEditor4.UsesUpDownKeys = False
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(13, 13)
        Me.CheckBox5.TabIndex = 2
        Me.CheckBox5.Visible = False
        '
        'ExImageEditor
        '
        Me.ExImageEditor.Control = Me.EditBox4
        '
        'EditBox4
        '
        Me.EditBox4.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.EditBox4.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.EditBox4.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.Ellipsis
        Me.EditBox4.Location = New System.Drawing.Point(0, 0)
        Me.EditBox4.Name = "EditBox4"
        Me.EditBox4.Size = New System.Drawing.Size(0, 0)
        Me.EditBox4.TabIndex = 0
        Me.EditBox4.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.EditBox4.Visible = False
        '
        'SourceTabPage
        '
        Me.SourceTabPage.Controls.Add(Me.grpboxLegacy)
        Me.SourceTabPage.Controls.Add(Me.vtSource)
        Me.SourceTabPage.Controls.Add(Me.cbIncludeSource)
        Me.SourceTabPage.Location = New System.Drawing.Point(1, 21)
        Me.SourceTabPage.Name = "SourceTabPage"
        Me.SourceTabPage.Size = New System.Drawing.Size(783, 373)
        Me.SourceTabPage.TabIndex = 2
        Me.SourceTabPage.Text = "Source"
        Me.SourceTabPage.ToolTipText = "The source of the document you selected."
        '
        'grpboxLegacy
        '
        Me.grpboxLegacy.BackColor = System.Drawing.SystemColors.Window
        Me.grpboxLegacy.Controls.Add(Me.radioUseExternalSrc)
        Me.grpboxLegacy.Controls.Add(Me.radioNewExternalSrc)
        Me.grpboxLegacy.Controls.Add(Me.lblExternalSrc)
        Me.grpboxLegacy.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.grpboxLegacy.Location = New System.Drawing.Point(133, 3)
        Me.grpboxLegacy.Name = "grpboxLegacy"
        Me.grpboxLegacy.Size = New System.Drawing.Size(630, 52)
        Me.grpboxLegacy.TabIndex = 6
        Me.grpboxLegacy.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'radioUseExternalSrc
        '
        Me.radioUseExternalSrc.Location = New System.Drawing.Point(7, 4)
        Me.radioUseExternalSrc.Name = "radioUseExternalSrc"
        Me.radioUseExternalSrc.Size = New System.Drawing.Size(243, 21)
        Me.radioUseExternalSrc.TabIndex = 4
        Me.radioUseExternalSrc.TabStop = False
        Me.radioUseExternalSrc.Text = "Use existing Legacy source:"
        '
        'radioNewExternalSrc
        '
        Me.radioNewExternalSrc.Location = New System.Drawing.Point(7, 27)
        Me.radioNewExternalSrc.Name = "radioNewExternalSrc"
        Me.radioNewExternalSrc.Size = New System.Drawing.Size(359, 21)
        Me.radioNewExternalSrc.TabIndex = 5
        Me.radioNewExternalSrc.TabStop = False
        Me.radioNewExternalSrc.Text = "Create new Legacy source from information below"
        '
        'lblExternalSrc
        '
        Me.lblExternalSrc.AutoSize = True
        Me.lblExternalSrc.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblExternalSrc.Location = New System.Drawing.Point(256, 8)
        Me.lblExternalSrc.Name = "lblExternalSrc"
        Me.lblExternalSrc.Size = New System.Drawing.Size(110, 13)
        Me.lblExternalSrc.TabIndex = 3
        Me.lblExternalSrc.Text = "Legacy Src Title Here"
        '
        'vtSource
        '
        Me.vtSource.AllowDrop = False
        Me.vtSource.AllowRowResize = False
        Me.vtSource.AllowUserPinnedColumns = False
        Me.vtSource.AllowUserShowHideColumns = False
        Me.vtSource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vtSource.Columns.Add(Me.colSrcMain1)
        Me.vtSource.Columns.Add(Me.colSrc2)
        Me.vtSource.Columns.Add(Me.SrcPrefixCol)
        Me.vtSource.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.vtSource.EditOnKeyPress = True
        Me.vtSource.Editors.Add(Me.CellEditor1)
        Me.vtSource.Editors.Add(Me.ExTextEdit2)
        Me.vtSource.Editors.Add(Me.ChkBoxEditor2)
        Me.vtSource.HeaderStyle.BorderSide = System.Windows.Forms.Border3DSide.Right
        Me.vtSource.HeaderStyle.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.vtSource.HeaderStyle.BorderWidth = 1
        Me.vtSource.HeaderStyle.WordWrap = True
        Me.vtSource.Location = New System.Drawing.Point(0, 58)
        Me.vtSource.MainColumn = Me.colSrcMain1
        Me.vtSource.Name = "vtSource"
        Me.vtSource.PrefixColumn = Me.SrcPrefixCol
        Me.vtSource.ShowRootRow = False
        Me.vtSource.Size = New System.Drawing.Size(783, 315)
        Me.vtSource.StyleTemplate = Infralution.Controls.VirtualTree.StyleTemplate.OutlookExpress
        Me.vtSource.TabIndex = 0
        Me.vtSource.UseThemedHeaders = False
        '
        'colSrcMain1
        '
        Me.colSrcMain1.Caption = "Source Parameters"
        Me.colSrcMain1.Hidable = False
        Me.colSrcMain1.Movable = False
        Me.colSrcMain1.Name = "colSrcMain1"
        Me.colSrcMain1.ShowPinIcon = False
        Me.colSrcMain1.Sortable = False
        Me.colSrcMain1.Width = 300
        '
        'colSrc2
        '
        Me.colSrc2.Caption = "Data Values"
        Me.colSrc2.CellEditor = Me.CellEditor1
        Me.colSrc2.Hidable = False
        Me.colSrc2.Movable = False
        Me.colSrc2.Name = "colSrc2"
        Me.colSrc2.ShowPinIcon = False
        Me.colSrc2.Sortable = False
        Me.colSrc2.Width = 450
        '
        'CellEditor1
        '
        Me.CellEditor1.Control = Me.UniversalEditBox3
        '
        'UniversalEditBox3
        '
        Me.UniversalEditBox3.Location = New System.Drawing.Point(0, 0)
        Me.UniversalEditBox3.Name = "UniversalEditBox3"
        Me.UniversalEditBox3.Size = New System.Drawing.Size(195, 21)
        Me.UniversalEditBox3.TabIndex = 0
        Me.UniversalEditBox3.Visible = False
        '
        'SrcPrefixCol
        '
        Me.SrcPrefixCol.Caption = Nothing
        Me.SrcPrefixCol.CellEditor = Me.ChkBoxEditor2
        Me.SrcPrefixCol.Hidable = False
        Me.SrcPrefixCol.MinWidth = 25
        Me.SrcPrefixCol.Movable = False
        Me.SrcPrefixCol.Name = "SrcPrefixCol"
        Me.SrcPrefixCol.ShowPinIcon = False
        Me.SrcPrefixCol.Sortable = False
        Me.SrcPrefixCol.Width = 25
        '
        'ChkBoxEditor2
        '
        Me.ChkBoxEditor2.Control = Me.CheckBox1
        Me.ChkBoxEditor2.DisplayMode = Infralution.Controls.VirtualTree.CellEditorDisplayMode.Always
        Me.ChkBoxEditor2.UseCellHeight = False
        Me.ChkBoxEditor2.UseCellWidth = False
        Me.ChkBoxEditor2.UsesLeftRightKeys = False
        Me.ChkBoxEditor2.UsesUpDownKeys = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(13, 13)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Visible = False
        '
        'ExTextEdit2
        '
        Me.ExTextEdit2.Control = Me.EditBox1
        '
        'EditBox1
        '
        Me.EditBox1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.EditBox1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.EditBox1.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.Ellipsis
        Me.EditBox1.Location = New System.Drawing.Point(0, 0)
        Me.EditBox1.Name = "EditBox1"
        Me.EditBox1.Size = New System.Drawing.Size(0, 0)
        Me.EditBox1.TabIndex = 0
        Me.EditBox1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.EditBox1.Visible = False
        '
        'cbIncludeSource
        '
        Me.cbIncludeSource.AutoSize = True
        Me.cbIncludeSource.BackColor = System.Drawing.Color.White
        Me.cbIncludeSource.Location = New System.Drawing.Point(20, 9)
        Me.cbIncludeSource.Name = "cbIncludeSource"
        Me.cbIncludeSource.Size = New System.Drawing.Size(98, 17)
        Me.cbIncludeSource.TabIndex = 1
        Me.cbIncludeSource.Text = "Cite this source"
        Me.cbIncludeSource.UseVisualStyleBackColor = False
        '
        'ReposTabPage
        '
        Me.ReposTabPage.Controls.Add(Me.UiGroupBox1)
        Me.ReposTabPage.Controls.Add(Me.vtRepos)
        Me.ReposTabPage.Controls.Add(Me.cbIncludeRepos)
        Me.ReposTabPage.Location = New System.Drawing.Point(1, 21)
        Me.ReposTabPage.Name = "ReposTabPage"
        Me.ReposTabPage.Size = New System.Drawing.Size(783, 373)
        Me.ReposTabPage.TabIndex = 3
        Me.ReposTabPage.Text = "Repository"
        Me.ReposTabPage.ToolTipText = "The repository of the document you selected."
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.BackColor = System.Drawing.SystemColors.Window
        Me.UiGroupBox1.Controls.Add(Me.radioUseExternalRepos)
        Me.UiGroupBox1.Controls.Add(Me.radioNewExternalRepos)
        Me.UiGroupBox1.Controls.Add(Me.lblExternalRepos)
        Me.UiGroupBox1.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.UiGroupBox1.Location = New System.Drawing.Point(159, 3)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(630, 52)
        Me.UiGroupBox1.TabIndex = 7
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'radioUseExternalRepos
        '
        Me.radioUseExternalRepos.Location = New System.Drawing.Point(7, 4)
        Me.radioUseExternalRepos.Name = "radioUseExternalRepos"
        Me.radioUseExternalRepos.Size = New System.Drawing.Size(246, 21)
        Me.radioUseExternalRepos.TabIndex = 4
        Me.radioUseExternalRepos.TabStop = False
        Me.radioUseExternalRepos.Text = "Use existing Legacy repository:"
        '
        'radioNewExternalRepos
        '
        Me.radioNewExternalRepos.Location = New System.Drawing.Point(7, 27)
        Me.radioNewExternalRepos.Name = "radioNewExternalRepos"
        Me.radioNewExternalRepos.Size = New System.Drawing.Size(368, 21)
        Me.radioNewExternalRepos.TabIndex = 5
        Me.radioNewExternalRepos.TabStop = False
        Me.radioNewExternalRepos.Text = "Create new Legacy repository from information below"
        '
        'lblExternalRepos
        '
        Me.lblExternalRepos.AutoSize = True
        Me.lblExternalRepos.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblExternalRepos.Location = New System.Drawing.Point(259, 7)
        Me.lblExternalRepos.Name = "lblExternalRepos"
        Me.lblExternalRepos.Size = New System.Drawing.Size(102, 13)
        Me.lblExternalRepos.TabIndex = 3
        Me.lblExternalRepos.Text = "Legacy Repos Here"
        '
        'vtRepos
        '
        Me.vtRepos.AllowDrop = False
        Me.vtRepos.AllowIndividualRowResize = False
        Me.vtRepos.AllowMultiSelect = False
        Me.vtRepos.AllowRowResize = False
        Me.vtRepos.AllowUserPinnedColumns = False
        Me.vtRepos.AllowUserShowHideColumns = False
        Me.vtRepos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vtRepos.Columns.Add(Me.colReposMain1)
        Me.vtRepos.Columns.Add(Me.colRepos2)
        Me.vtRepos.Columns.Add(Me.ReposPrefixCol)
        Me.vtRepos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.vtRepos.EditOnKeyPress = True
        Me.vtRepos.Editors.Add(Me.CellEditor2)
        Me.vtRepos.Editors.Add(Me.ChkBoxEditor4)
        Me.vtRepos.Editors.Add(Me.ExEditor4)
        Me.vtRepos.HeaderStyle.BorderSide = System.Windows.Forms.Border3DSide.Right
        Me.vtRepos.HeaderStyle.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.vtRepos.HeaderStyle.BorderWidth = 1
        Me.vtRepos.HeaderStyle.WordWrap = True
        Me.vtRepos.Location = New System.Drawing.Point(0, 58)
        Me.vtRepos.MainColumn = Me.colReposMain1
        Me.vtRepos.Name = "vtRepos"
        Me.vtRepos.PrefixColumn = Me.ReposPrefixCol
        Me.vtRepos.ShowRootRow = False
        Me.vtRepos.Size = New System.Drawing.Size(783, 315)
        Me.vtRepos.StyleTemplate = Infralution.Controls.VirtualTree.StyleTemplate.OutlookExpress
        Me.vtRepos.TabIndex = 0
        Me.vtRepos.UseThemedHeaders = False
        '
        'colReposMain1
        '
        Me.colReposMain1.Caption = "Repository Parameters"
        Me.colReposMain1.Hidable = False
        Me.colReposMain1.Movable = False
        Me.colReposMain1.Name = "colReposMain1"
        Me.colReposMain1.ShowPinIcon = False
        Me.colReposMain1.Width = 300
        '
        'colRepos2
        '
        Me.colRepos2.Caption = "Data Values"
        Me.colRepos2.CellEditor = Me.CellEditor2
        Me.colRepos2.Hidable = False
        Me.colRepos2.Movable = False
        Me.colRepos2.Name = "colRepos2"
        Me.colRepos2.ShowPinIcon = False
        Me.colRepos2.Sortable = False
        Me.colRepos2.Width = 450
        '
        'CellEditor2
        '
        Me.CellEditor2.Control = Me.UniversalEditBox4
        '
        'UniversalEditBox4
        '
        Me.UniversalEditBox4.Location = New System.Drawing.Point(0, 0)
        Me.UniversalEditBox4.Name = "UniversalEditBox4"
        Me.UniversalEditBox4.Size = New System.Drawing.Size(195, 21)
        Me.UniversalEditBox4.TabIndex = 0
        Me.UniversalEditBox4.Visible = False
        '
        'ReposPrefixCol
        '
        Me.ReposPrefixCol.Caption = Nothing
        Me.ReposPrefixCol.CellEditor = Me.ChkBoxEditor4
        Me.ReposPrefixCol.Hidable = False
        Me.ReposPrefixCol.MinWidth = 25
        Me.ReposPrefixCol.Movable = False
        Me.ReposPrefixCol.Name = "ReposPrefixCol"
        Me.ReposPrefixCol.ShowPinIcon = False
        Me.ReposPrefixCol.Sortable = False
        Me.ReposPrefixCol.Width = 25
        '
        'ChkBoxEditor4
        '
        Me.ChkBoxEditor4.Control = Me.CheckBox2
        Me.ChkBoxEditor4.DisplayMode = Infralution.Controls.VirtualTree.CellEditorDisplayMode.Always
        Me.ChkBoxEditor4.UseCellHeight = False
        Me.ChkBoxEditor4.UseCellWidth = False
        Me.ChkBoxEditor4.UsesLeftRightKeys = False
        Me.ChkBoxEditor4.UsesUpDownKeys = False
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(13, 13)
        Me.CheckBox2.TabIndex = 0
        Me.CheckBox2.Visible = False
        '
        'ExEditor4
        '
        Me.ExEditor4.Control = Me.EditBox2
        '
        'EditBox2
        '
        Me.EditBox2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.EditBox2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.EditBox2.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.Ellipsis
        Me.EditBox2.Location = New System.Drawing.Point(0, 0)
        Me.EditBox2.Name = "EditBox2"
        Me.EditBox2.Size = New System.Drawing.Size(0, 0)
        Me.EditBox2.TabIndex = 0
        Me.EditBox2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.EditBox2.Visible = False
        '
        'cbIncludeRepos
        '
        Me.cbIncludeRepos.AutoSize = True
        Me.cbIncludeRepos.BackColor = System.Drawing.Color.White
        Me.cbIncludeRepos.Location = New System.Drawing.Point(20, 9)
        Me.cbIncludeRepos.Name = "cbIncludeRepos"
        Me.cbIncludeRepos.Size = New System.Drawing.Size(128, 17)
        Me.cbIncludeRepos.TabIndex = 2
        Me.cbIncludeRepos.Text = "Include this repository"
        Me.cbIncludeRepos.UseVisualStyleBackColor = False
        '
        'FamiliesTabPage
        '
        Me.FamiliesTabPage.Controls.Add(Me.vtFamilies)
        Me.FamiliesTabPage.Location = New System.Drawing.Point(1, 21)
        Me.FamiliesTabPage.Name = "FamiliesTabPage"
        Me.FamiliesTabPage.Size = New System.Drawing.Size(783, 373)
        Me.FamiliesTabPage.TabIndex = 4
        Me.FamiliesTabPage.Text = "Families"
        '
        'vtFamilies
        '
        Me.vtFamilies.AllowDrop = False
        Me.vtFamilies.AllowIndividualRowResize = False
        Me.vtFamilies.AllowMultiSelect = False
        Me.vtFamilies.AllowRowResize = False
        Me.vtFamilies.AllowUserPinnedColumns = False
        Me.vtFamilies.AllowUserShowHideColumns = False
        Me.vtFamilies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vtFamilies.Columns.Add(Me.colName)
        Me.vtFamilies.Columns.Add(Me.colFamilyPsn)
        Me.vtFamilies.Columns.Add(Me.colBMD)
        Me.vtFamilies.Columns.Add(Me.colID)
        Me.vtFamilies.Columns.Add(Me.colRIN)
        Me.vtFamilies.Columns.Add(Me.colDocumentRole)
        Me.vtFamilies.ContextMenuStrip = Me.vtContextMenuStrip
        Me.vtFamilies.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vtFamilies.EditOnKeyPress = True
        Me.vtFamilies.Editors.Add(Me.ParentChildCombo)
        Me.vtFamilies.HeaderStyle.BorderSide = System.Windows.Forms.Border3DSide.Right
        Me.vtFamilies.HeaderStyle.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.vtFamilies.HeaderStyle.BorderWidth = 1
        Me.vtFamilies.HeaderStyle.WordWrap = True
        Me.vtFamilies.LineStyle = Infralution.Controls.VirtualTree.LineStyle.Dotted
        Me.vtFamilies.Location = New System.Drawing.Point(0, 0)
        Me.vtFamilies.MainColumn = Me.colName
        Me.vtFamilies.Name = "vtFamilies"
        Me.vtFamilies.RowBindings.Add(Me.ObjectRowBinding2)
        Me.vtFamilies.RowBindings.Add(Me.ObjectRowBinding1)
        Me.vtFamilies.RowBindings.Add(Me.rowBindingcFamilyMember)
        Me.vtFamilies.ShowRootRow = False
        Me.vtFamilies.Size = New System.Drawing.Size(783, 373)
        Me.vtFamilies.StyleTemplate = Infralution.Controls.VirtualTree.StyleTemplate.OutlookExpress
        Me.vtFamilies.TabIndex = 0
        Me.vtFamilies.UseThemedHeaders = False
        '
        'vtContextMenuStrip
        '
        Me.vtContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddPersonMenuItem, Me.RemovePersonMenuItem, Me.ToolStripSeparator1, Me.AddFamilyMenuItem, Me.RemoveFamilyMenuItem, Me.ToolStripMenuItem1, Me.EditAltIDToolStripMenuItem})
        Me.vtContextMenuStrip.Name = "vtContextMenuStrip"
        Me.vtContextMenuStrip.Size = New System.Drawing.Size(247, 126)
        '
        'AddPersonMenuItem
        '
        Me.AddPersonMenuItem.Name = "AddPersonMenuItem"
        Me.AddPersonMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.AddPersonMenuItem.Text = "Add family member(s)"
        '
        'RemovePersonMenuItem
        '
        Me.RemovePersonMenuItem.Name = "RemovePersonMenuItem"
        Me.RemovePersonMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.RemovePersonMenuItem.Text = "Remove family member"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(243, 6)
        '
        'AddFamilyMenuItem
        '
        Me.AddFamilyMenuItem.Name = "AddFamilyMenuItem"
        Me.AddFamilyMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.AddFamilyMenuItem.Text = "Add family"
        '
        'RemoveFamilyMenuItem
        '
        Me.RemoveFamilyMenuItem.Name = "RemoveFamilyMenuItem"
        Me.RemoveFamilyMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.RemoveFamilyMenuItem.Text = "Remove family"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(243, 6)
        '
        'EditAltIDToolStripMenuItem
        '
        Me.EditAltIDToolStripMenuItem.Name = "EditAltIDToolStripMenuItem"
        Me.EditAltIDToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.EditAltIDToolStripMenuItem.Text = "Edit Alternate ID for entire family"
        '
        'ObjectRowBinding2
        '
        Me.ObjectRowBinding2.ChildProperty = "Me"
        Me.ObjectRowBinding2.Name = "ObjectRowBinding2"
        Me.ObjectRowBinding2.TypeName = "Clooz.cFamilyLists, Clooz3Beta"
        '
        'ObjectRowBinding1
        '
        Me.ObjectRowBinding1.ChildProperty = "Me"
        Me.ObjectRowBinding1.Name = "ObjectRowBinding1"
        Me.ObjectRowBinding1.ParentProperty = "Parent"
        Me.ObjectRowBinding1.TypeName = "Clooz.cFamily, Clooz3Beta"
        '
        'rowBindingcFamilyMember
        '
        Me.rowBindingcFamilyMember.Name = "rowBindingcFamilyMember"
        Me.rowBindingcFamilyMember.ParentProperty = "Parent"
        Me.rowBindingcFamilyMember.ShowPrefixColumn = False
        Me.rowBindingcFamilyMember.TypeName = "Clooz.cFamilyMember"
        '
        'lblItalics
        '
        Me.lblItalics.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblItalics.AutoSize = True
        Me.lblItalics.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItalics.Location = New System.Drawing.Point(497, 467)
        Me.lblItalics.Name = "lblItalics"
        Me.lblItalics.Size = New System.Drawing.Size(279, 13)
        Me.lblItalics.TabIndex = 11
        Me.lblItalics.Text = "(Names in Italics are for persons found in Legacy families.)"
        Me.lblItalics.Visible = False
        '
        'lblAdvancedExport
        '
        Me.lblAdvancedExport.AutoSize = True
        Me.lblAdvancedExport.ForeColor = System.Drawing.Color.Red
        Me.lblAdvancedExport.Location = New System.Drawing.Point(19, 466)
        Me.lblAdvancedExport.Name = "lblAdvancedExport"
        Me.lblAdvancedExport.Size = New System.Drawing.Size(39, 13)
        Me.lblAdvancedExport.TabIndex = 12
        Me.lblAdvancedExport.Text = "Label2"
        Me.lblAdvancedExport.Visible = False
        '
        'frmEventTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(802, 531)
        Me.Controls.Add(Me.lblAdvancedExport)
        Me.Controls.Add(Me.lblItalics)
        Me.Controls.Add(Me.UiTab1)
        Me.Controls.Add(Me.lblExportFilePath)
        Me.Controls.Add(Me.lblExport)
        Me.Controls.Add(Me.lblDocTitle)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BottomPanel)
        Me.Name = "frmEventTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Document Export"
        Me.BottomPanel.ResumeLayout(False)
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.PeopleTabPage.ResumeLayout(False)
        CType(Me.vtPeople, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.EventTabPage.ResumeLayout(False)
        CType(Me.vtEvents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ImageTabPage.ResumeLayout(False)
        CType(Me.vtImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SourceTabPage.ResumeLayout(False)
        Me.SourceTabPage.PerformLayout()
        CType(Me.grpboxLegacy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpboxLegacy.ResumeLayout(False)
        Me.grpboxLegacy.PerformLayout()
        CType(Me.vtSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ReposTabPage.ResumeLayout(False)
        Me.ReposTabPage.PerformLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.vtRepos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FamiliesTabPage.ResumeLayout(False)
        CType(Me.vtFamilies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.vtContextMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
