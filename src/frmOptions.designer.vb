<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Dim UiComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.numMaxMRUs = New System.Windows.Forms.NumericUpDown()
        Me.optDBOpenNew = New Janus.Windows.EditControls.UIRadioButton()
        Me.optDBOpenPrev = New Janus.Windows.EditControls.UIRadioButton()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblCurrentUser = New System.Windows.Forms.Label()
        Me.optUserNameNew = New Janus.Windows.EditControls.UIRadioButton()
        Me.optUserNamePrev = New Janus.Windows.EditControls.UIRadioButton()
        Me.UiRadioButton1 = New Janus.Windows.EditControls.UIRadioButton()
        Me.btnChange = New Janus.Windows.EditControls.UIButton()
        Me.UiGroupBox3 = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkArchiveDate = New Janus.Windows.EditControls.UICheckBox()
        Me.chkAlertCompact = New Janus.Windows.EditControls.UICheckBox()
        Me.chkArchiveOnExit = New Janus.Windows.EditControls.UICheckBox()
        Me.chkCompactOnExit = New Janus.Windows.EditControls.UICheckBox()
        Me.btnReset = New Janus.Windows.EditControls.UIButton()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab()
        Me.jabStartupPage = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox6 = New Janus.Windows.EditControls.UIGroupBox()
        Me.optTreeDisplay = New Janus.Windows.EditControls.UIRadioButton()
        Me.optGridDisplay = New Janus.Windows.EditControls.UIRadioButton()
        Me.jabImportPage = New Janus.Windows.UI.Tab.UITabPage()
        Me.chkShowLogSuccess = New Janus.Windows.EditControls.UICheckBox()
        Me.UiGroupBox4 = New Janus.Windows.EditControls.UIGroupBox()
        Me.cboMonthName = New Janus.Windows.EditControls.UIComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkMonthCAPS = New Janus.Windows.EditControls.UICheckBox()
        Me.jabMediaPage = New Janus.Windows.UI.Tab.UITabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnFindRoot1 = New Janus.Windows.EditControls.UIButton()
        Me.txtRootDirDef = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnFindRoot = New Janus.Windows.EditControls.UIButton()
        Me.txtRootDir = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.jabUpdatePage = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox8 = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkboxDoNotUseIE = New Janus.Windows.EditControls.UICheckBox()
        Me.chkbxShowExpireWarning = New Janus.Windows.EditControls.UICheckBox()
        Me.numDaysTilExpire = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.UiGroupBox5 = New Janus.Windows.EditControls.UIGroupBox()
        Me.radioICONupdate = New Janus.Windows.EditControls.UIRadioButton()
        Me.radioNoUpdate = New Janus.Windows.EditControls.UIRadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.jabSourcePage = New Janus.Windows.UI.Tab.UITabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkboxCiteSrcForName = New Janus.Windows.EditControls.UICheckBox()
        Me.chkSrcSplitter = New Janus.Windows.EditControls.UICheckBox()
        Me.gboxSourceLists = New System.Windows.Forms.GroupBox()
        Me.optSourceLabel = New System.Windows.Forms.RadioButton()
        Me.optSourceTitle = New System.Windows.Forms.RadioButton()
        Me.jabDocumentsPage = New Janus.Windows.UI.Tab.UITabPage()
        Me.chkboxAskDeath = New Janus.Windows.EditControls.UICheckBox()
        Me.chkboxAskMarriage = New Janus.Windows.EditControls.UICheckBox()
        Me.chkboxAskBirth = New Janus.Windows.EditControls.UICheckBox()
        Me.chkboxAutoVital = New Janus.Windows.EditControls.UICheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkMsgPFN = New Janus.Windows.EditControls.UICheckBox()
        Me.chkDuplPFN = New Janus.Windows.EditControls.UICheckBox()
        Me.jabCensusPage = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox7 = New Janus.Windows.EditControls.UIGroupBox()
        Me.optUS = New Janus.Windows.EditControls.UICheckBox()
        Me.optUK = New Janus.Windows.EditControls.UICheckBox()
        Me.optNorway = New Janus.Windows.EditControls.UICheckBox()
        Me.optIreland = New Janus.Windows.EditControls.UICheckBox()
        Me.optGermany = New Janus.Windows.EditControls.UICheckBox()
        Me.optFrance = New Janus.Windows.EditControls.UICheckBox()
        Me.optCanada = New Janus.Windows.EditControls.UICheckBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.numMaxMRUs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.UiGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox3.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.jabStartupPage.SuspendLayout()
        CType(Me.UiGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox6.SuspendLayout()
        Me.jabImportPage.SuspendLayout()
        CType(Me.UiGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox4.SuspendLayout()
        Me.jabMediaPage.SuspendLayout()
        Me.jabUpdatePage.SuspendLayout()
        CType(Me.UiGroupBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox8.SuspendLayout()
        CType(Me.numDaysTilExpire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox5.SuspendLayout()
        Me.jabSourcePage.SuspendLayout()
        Me.gboxSourceLists.SuspendLayout()
        Me.jabDocumentsPage.SuspendLayout()
        Me.jabCensusPage.SuspendLayout()
        CType(Me.UiGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.Label7)
        Me.UiGroupBox1.Controls.Add(Me.numMaxMRUs)
        Me.UiGroupBox1.Controls.Add(Me.optDBOpenNew)
        Me.UiGroupBox1.Controls.Add(Me.optDBOpenPrev)
        Me.UiGroupBox1.Location = New System.Drawing.Point(16, 11)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(314, 106)
        Me.UiGroupBox1.TabIndex = 0
        Me.UiGroupBox1.Text = "Open DataBase"
        Me.UiGroupBox1.VisualStyle = CType(2, Janus.Windows.UI.Dock.PanelVisualStyle)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(33, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(196, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Max number of 'most recently used' files:"
        '
        'numMaxMRUs
        '
        Me.numMaxMRUs.Location = New System.Drawing.Point(245, 70)
        Me.numMaxMRUs.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numMaxMRUs.Name = "numMaxMRUs"
        Me.numMaxMRUs.Size = New System.Drawing.Size(49, 20)
        Me.numMaxMRUs.TabIndex = 2
        Me.numMaxMRUs.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'optDBOpenNew
        '
        Me.optDBOpenNew.Location = New System.Drawing.Point(16, 48)
        Me.optDBOpenNew.Name = "optDBOpenNew"
        Me.optDBOpenNew.Size = New System.Drawing.Size(288, 16)
        Me.optDBOpenNew.TabIndex = 1
        Me.optDBOpenNew.TabStop = False
        Me.optDBOpenNew.Text = "Select Database When Application Launches"
        Me.optDBOpenNew.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'optDBOpenPrev
        '
        Me.optDBOpenPrev.Location = New System.Drawing.Point(16, 24)
        Me.optDBOpenPrev.Name = "optDBOpenPrev"
        Me.optDBOpenPrev.Size = New System.Drawing.Size(288, 16)
        Me.optDBOpenPrev.TabIndex = 0
        Me.optDBOpenPrev.TabStop = False
        Me.optDBOpenPrev.Text = "Use Previous Database When Application Launches"
        Me.optDBOpenPrev.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Controls.Add(Me.lblCurrentUser)
        Me.UiGroupBox2.Controls.Add(Me.optUserNameNew)
        Me.UiGroupBox2.Controls.Add(Me.optUserNamePrev)
        Me.UiGroupBox2.Location = New System.Drawing.Point(16, 123)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(314, 102)
        Me.UiGroupBox2.TabIndex = 1
        Me.UiGroupBox2.Text = "User Name"
        Me.UiGroupBox2.VisualStyle = CType(2, Janus.Windows.UI.Dock.PanelVisualStyle)
        '
        'lblCurrentUser
        '
        Me.lblCurrentUser.AutoSize = True
        Me.lblCurrentUser.Location = New System.Drawing.Point(16, 71)
        Me.lblCurrentUser.Name = "lblCurrentUser"
        Me.lblCurrentUser.Size = New System.Drawing.Size(73, 13)
        Me.lblCurrentUser.TabIndex = 2
        Me.lblCurrentUser.Text = "Current user:  "
        '
        'optUserNameNew
        '
        Me.optUserNameNew.Location = New System.Drawing.Point(16, 48)
        Me.optUserNameNew.Name = "optUserNameNew"
        Me.optUserNameNew.Size = New System.Drawing.Size(278, 16)
        Me.optUserNameNew.TabIndex = 1
        Me.optUserNameNew.TabStop = False
        Me.optUserNameNew.Text = "Enter Current User When Clooz Launches"
        Me.optUserNameNew.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'optUserNamePrev
        '
        Me.optUserNamePrev.Location = New System.Drawing.Point(16, 24)
        Me.optUserNamePrev.Name = "optUserNamePrev"
        Me.optUserNamePrev.Size = New System.Drawing.Size(288, 16)
        Me.optUserNamePrev.TabIndex = 0
        Me.optUserNamePrev.TabStop = False
        Me.optUserNamePrev.Text = "Use Previous User When Clooz Launches "
        Me.optUserNamePrev.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'UiRadioButton1
        '
        Me.UiRadioButton1.Location = New System.Drawing.Point(0, 0)
        Me.UiRadioButton1.Name = "UiRadioButton1"
        Me.UiRadioButton1.Size = New System.Drawing.Size(104, 23)
        Me.UiRadioButton1.TabIndex = 0
        Me.UiRadioButton1.TabStop = False
        Me.UiRadioButton1.Text = "Use Previous Database When Application Launches"
        '
        'btnChange
        '
        Me.btnChange.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnChange.Location = New System.Drawing.Point(16, 364)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(96, 35)
        Me.btnChange.TabIndex = 2
        Me.btnChange.Text = "Change Current User"
        Me.btnChange.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'UiGroupBox3
        '
        Me.UiGroupBox3.Controls.Add(Me.chkArchiveDate)
        Me.UiGroupBox3.Controls.Add(Me.chkAlertCompact)
        Me.UiGroupBox3.Controls.Add(Me.chkArchiveOnExit)
        Me.UiGroupBox3.Controls.Add(Me.chkCompactOnExit)
        Me.UiGroupBox3.Location = New System.Drawing.Point(16, 232)
        Me.UiGroupBox3.Name = "UiGroupBox3"
        Me.UiGroupBox3.Size = New System.Drawing.Size(391, 72)
        Me.UiGroupBox3.TabIndex = 1
        Me.UiGroupBox3.Text = "Clooz Exit"
        Me.UiGroupBox3.VisualStyle = CType(2, Janus.Windows.UI.Dock.PanelVisualStyle)
        '
        'chkArchiveDate
        '
        Me.chkArchiveDate.Location = New System.Drawing.Point(200, 48)
        Me.chkArchiveDate.Name = "chkArchiveDate"
        Me.chkArchiveDate.Size = New System.Drawing.Size(167, 16)
        Me.chkArchiveDate.TabIndex = 6
        Me.chkArchiveDate.Text = "Append date to filename"
        Me.chkArchiveDate.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'chkAlertCompact
        '
        Me.chkAlertCompact.Location = New System.Drawing.Point(200, 24)
        Me.chkAlertCompact.Name = "chkAlertCompact"
        Me.chkAlertCompact.Size = New System.Drawing.Size(173, 23)
        Me.chkAlertCompact.TabIndex = 5
        Me.chkAlertCompact.Text = "Alert for compaction failures"
        Me.chkAlertCompact.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'chkArchiveOnExit
        '
        Me.chkArchiveOnExit.Location = New System.Drawing.Point(16, 48)
        Me.chkArchiveOnExit.Name = "chkArchiveOnExit"
        Me.chkArchiveOnExit.Size = New System.Drawing.Size(167, 16)
        Me.chkArchiveOnExit.TabIndex = 4
        Me.chkArchiveOnExit.Text = "Archive Database on Exit"
        Me.chkArchiveOnExit.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'chkCompactOnExit
        '
        Me.chkCompactOnExit.Location = New System.Drawing.Point(16, 24)
        Me.chkCompactOnExit.Name = "chkCompactOnExit"
        Me.chkCompactOnExit.Size = New System.Drawing.Size(167, 16)
        Me.chkCompactOnExit.TabIndex = 4
        Me.chkCompactOnExit.Text = "Compact Database on Exit"
        Me.chkCompactOnExit.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'btnReset
        '
        Me.btnReset.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnReset.Location = New System.Drawing.Point(120, 364)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(96, 35)
        Me.btnReset.TabIndex = 2
        Me.btnReset.Text = "Reset Grid Layout Settings"
        Me.btnReset.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'btnExit
        '
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = CType(2, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(295, 368)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 19
        Me.btnExit.Text = "Ok"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "cross24.png")
        Me.ImageList2.Images.SetKeyName(1, "cross24_h.png")
        Me.ImageList2.Images.SetKeyName(2, "exit24.png")
        Me.ImageList2.Images.SetKeyName(3, "exit24_h.png")
        '
        'btnCancel
        '
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = CType(2, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(384, 368)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Text = "Cancel"
        '
        'UiTab1
        '
        Me.UiTab1.Controls.Add(Me.jabStartupPage)
        Me.UiTab1.Controls.Add(Me.jabImportPage)
        Me.UiTab1.Controls.Add(Me.jabMediaPage)
        Me.UiTab1.Controls.Add(Me.jabUpdatePage)
        Me.UiTab1.Controls.Add(Me.jabSourcePage)
        Me.UiTab1.Controls.Add(Me.jabDocumentsPage)
        Me.UiTab1.Controls.Add(Me.jabCensusPage)
        Me.UiTab1.Location = New System.Drawing.Point(16, 8)
        Me.UiTab1.MultiLine = True
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Size = New System.Drawing.Size(527, 342)
        Me.UiTab1.TabIndex = 21
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.jabStartupPage, Me.jabImportPage, Me.jabMediaPage, Me.jabUpdatePage, Me.jabSourcePage, Me.jabDocumentsPage, Me.jabCensusPage})
        Me.UiTab1.VisualStyle = CType(1, Janus.Windows.UI.Tab.TabVisualStyle)
        '
        'jabStartupPage
        '
        Me.jabStartupPage.Controls.Add(Me.UiGroupBox6)
        Me.jabStartupPage.Controls.Add(Me.UiGroupBox1)
        Me.jabStartupPage.Controls.Add(Me.UiGroupBox2)
        Me.jabStartupPage.Controls.Add(Me.UiGroupBox3)
        Me.jabStartupPage.Key = "keyStartup"
        Me.jabStartupPage.Location = New System.Drawing.Point(1, 21)
        Me.jabStartupPage.Name = "jabStartupPage"
        Me.jabStartupPage.Size = New System.Drawing.Size(525, 320)
        Me.jabStartupPage.TabIndex = 0
        Me.jabStartupPage.Text = "Startup/Exit"
        '
        'UiGroupBox6
        '
        Me.UiGroupBox6.Controls.Add(Me.optTreeDisplay)
        Me.UiGroupBox6.Controls.Add(Me.optGridDisplay)
        Me.UiGroupBox6.ImageAlignment = CType(0, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.UiGroupBox6.Location = New System.Drawing.Point(346, 11)
        Me.UiGroupBox6.Name = "UiGroupBox6"
        Me.UiGroupBox6.Size = New System.Drawing.Size(138, 72)
        Me.UiGroupBox6.TabIndex = 3
        Me.UiGroupBox6.Text = "Main Screen at Startup"
        Me.UiGroupBox6.VisualStyle = CType(2, Janus.Windows.UI.Dock.PanelVisualStyle)
        '
        'optTreeDisplay
        '
        Me.optTreeDisplay.Location = New System.Drawing.Point(19, 44)
        Me.optTreeDisplay.Name = "optTreeDisplay"
        Me.optTreeDisplay.Size = New System.Drawing.Size(104, 23)
        Me.optTreeDisplay.TabIndex = 1
        Me.optTreeDisplay.TabStop = False
        Me.optTreeDisplay.Text = "Tree Display"
        Me.optTreeDisplay.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'optGridDisplay
        '
        Me.optGridDisplay.Location = New System.Drawing.Point(19, 21)
        Me.optGridDisplay.Name = "optGridDisplay"
        Me.optGridDisplay.Size = New System.Drawing.Size(104, 23)
        Me.optGridDisplay.TabIndex = 0
        Me.optGridDisplay.TabStop = False
        Me.optGridDisplay.Text = "Grid Display"
        Me.optGridDisplay.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'jabImportPage
        '
        Me.jabImportPage.Controls.Add(Me.chkShowLogSuccess)
        Me.jabImportPage.Controls.Add(Me.UiGroupBox4)
        Me.jabImportPage.Key = "keyImporting"
        Me.jabImportPage.Location = New System.Drawing.Point(1, 21)
        Me.jabImportPage.Name = "jabImportPage"
        Me.jabImportPage.Size = New System.Drawing.Size(525, 320)
        Me.jabImportPage.TabIndex = 1
        Me.jabImportPage.Text = "Import/Export"
        '
        'chkShowLogSuccess
        '
        Me.chkShowLogSuccess.Location = New System.Drawing.Point(27, 185)
        Me.chkShowLogSuccess.Name = "chkShowLogSuccess"
        Me.chkShowLogSuccess.Size = New System.Drawing.Size(394, 23)
        Me.chkShowLogSuccess.TabIndex = 29
        Me.chkShowLogSuccess.Text = "Show option to view log file when import or export is successful."
        '
        'UiGroupBox4
        '
        Me.UiGroupBox4.Controls.Add(Me.cboMonthName)
        Me.UiGroupBox4.Controls.Add(Me.Label1)
        Me.UiGroupBox4.Controls.Add(Me.chkMonthCAPS)
        Me.UiGroupBox4.Location = New System.Drawing.Point(18, 14)
        Me.UiGroupBox4.Name = "UiGroupBox4"
        Me.UiGroupBox4.Size = New System.Drawing.Size(233, 144)
        Me.UiGroupBox4.TabIndex = 28
        Me.UiGroupBox4.Text = "Importing Dates"
        '
        'cboMonthName
        '
        UiComboBoxItem1.FormatStyle.Alpha = 0
        UiComboBoxItem1.Text = "Abbreviated"
        UiComboBoxItem1.Value = "Abbrv"
        UiComboBoxItem2.FormatStyle.Alpha = 0
        UiComboBoxItem2.Text = "Full"
        UiComboBoxItem2.Value = "Full"
        Me.cboMonthName.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem1, UiComboBoxItem2})
        Me.cboMonthName.Location = New System.Drawing.Point(113, 100)
        Me.cboMonthName.Name = "cboMonthName"
        Me.cboMonthName.Size = New System.Drawing.Size(101, 20)
        Me.cboMonthName.TabIndex = 29
        Me.cboMonthName.Text = "UiComboBox1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Month name format:"
        '
        'chkMonthCAPS
        '
        Me.chkMonthCAPS.Location = New System.Drawing.Point(9, 36)
        Me.chkMonthCAPS.Name = "chkMonthCAPS"
        Me.chkMonthCAPS.Size = New System.Drawing.Size(205, 23)
        Me.chkMonthCAPS.TabIndex = 27
        Me.chkMonthCAPS.Text = "Show month in all CAPS"
        '
        'jabMediaPage
        '
        Me.jabMediaPage.Controls.Add(Me.Label5)
        Me.jabMediaPage.Controls.Add(Me.btnFindRoot1)
        Me.jabMediaPage.Controls.Add(Me.txtRootDirDef)
        Me.jabMediaPage.Controls.Add(Me.Label4)
        Me.jabMediaPage.Controls.Add(Me.btnFindRoot)
        Me.jabMediaPage.Controls.Add(Me.txtRootDir)
        Me.jabMediaPage.Controls.Add(Me.Label2)
        Me.jabMediaPage.Key = "keyMedia"
        Me.jabMediaPage.Location = New System.Drawing.Point(1, 21)
        Me.jabMediaPage.Name = "jabMediaPage"
        Me.jabMediaPage.Size = New System.Drawing.Size(501, 320)
        Me.jabMediaPage.TabIndex = 2
        Me.jabMediaPage.Text = "Media"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(22, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(412, 36)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "In Clooz lists of attached files, a portion of the file paths are abbreviated when matching the following root directores (ex, '...\surname\image.jpg'):"
        '
        'btnFindRoot1
        '
        Me.btnFindRoot1.Location = New System.Drawing.Point(401, 94)
        Me.btnFindRoot1.Name = "btnFindRoot1"
        Me.btnFindRoot1.Size = New System.Drawing.Size(33, 23)
        Me.btnFindRoot1.TabIndex = 6
        Me.btnFindRoot1.Text = "..."
        Me.btnFindRoot1.TextVerticalAlignment = CType(1, Janus.Windows.EditControls.TextAlignment)
        '
        'txtRootDirDef
        '
        Me.txtRootDirDef.Location = New System.Drawing.Point(22, 96)
        Me.txtRootDirDef.Name = "txtRootDirDef"
        Me.txtRootDirDef.Size = New System.Drawing.Size(372, 20)
        Me.txtRootDirDef.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(19, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(394, 28)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Select a root directory for attached files to be used when creating new databases (optional):"
        '
        'btnFindRoot
        '
        Me.btnFindRoot.Location = New System.Drawing.Point(401, 169)
        Me.btnFindRoot.Name = "btnFindRoot"
        Me.btnFindRoot.Size = New System.Drawing.Size(33, 23)
        Me.btnFindRoot.TabIndex = 2
        Me.btnFindRoot.Text = "..."
        Me.btnFindRoot.TextVerticalAlignment = CType(1, Janus.Windows.EditControls.TextAlignment)
        '
        'txtRootDir
        '
        Me.txtRootDir.Location = New System.Drawing.Point(22, 171)
        Me.txtRootDir.Name = "txtRootDir"
        Me.txtRootDir.Size = New System.Drawing.Size(372, 20)
        Me.txtRootDir.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(19, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(375, 30)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Select a root directory for attached files (optional; this database only.  Overrides above setting.):"
        '
        'jabUpdatePage
        '
        Me.jabUpdatePage.Controls.Add(Me.UiGroupBox8)
        Me.jabUpdatePage.Controls.Add(Me.UiGroupBox5)
        Me.jabUpdatePage.Controls.Add(Me.Label3)
        Me.jabUpdatePage.Key = "KeyUpdates"
        Me.jabUpdatePage.Location = New System.Drawing.Point(1, 21)
        Me.jabUpdatePage.Name = "jabUpdatePage"
        Me.jabUpdatePage.Size = New System.Drawing.Size(501, 320)
        Me.jabUpdatePage.TabIndex = 3
        Me.jabUpdatePage.Text = "Updates"
        '
        'UiGroupBox8
        '
        Me.UiGroupBox8.Controls.Add(Me.chkboxDoNotUseIE)
        Me.UiGroupBox8.Controls.Add(Me.chkbxShowExpireWarning)
        Me.UiGroupBox8.Controls.Add(Me.numDaysTilExpire)
        Me.UiGroupBox8.Controls.Add(Me.Label9)
        Me.UiGroupBox8.Location = New System.Drawing.Point(26, 219)
        Me.UiGroupBox8.Name = "UiGroupBox8"
        Me.UiGroupBox8.Size = New System.Drawing.Size(422, 93)
        Me.UiGroupBox8.TabIndex = 29
        Me.UiGroupBox8.Text = "Update and Support Warnings"
        '
        'chkboxDoNotUseIE
        '
        Me.chkboxDoNotUseIE.BackColor = System.Drawing.SystemColors.Control
        Me.chkboxDoNotUseIE.Location = New System.Drawing.Point(23, 61)
        Me.chkboxDoNotUseIE.Name = "chkboxDoNotUseIE"
        Me.chkboxDoNotUseIE.Size = New System.Drawing.Size(393, 23)
        Me.chkboxDoNotUseIE.TabIndex = 29
        Me.chkboxDoNotUseIE.Text = "Do not use Internet Explorer when renewing.  (Manually enter serial no.)"
        '
        'chkbxShowExpireWarning
        '
        Me.chkbxShowExpireWarning.BackColor = System.Drawing.SystemColors.Control
        Me.chkbxShowExpireWarning.Checked = True
        Me.chkbxShowExpireWarning.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbxShowExpireWarning.Location = New System.Drawing.Point(23, 19)
        Me.chkbxShowExpireWarning.Name = "chkbxShowExpireWarning"
        Me.chkbxShowExpireWarning.Size = New System.Drawing.Size(367, 23)
        Me.chkbxShowExpireWarning.TabIndex = 28
        Me.chkbxShowExpireWarning.Text = "Show warning for Updating and Support about to expire (or expired)."
        '
        'numDaysTilExpire
        '
        Me.numDaysTilExpire.Location = New System.Drawing.Point(243, 43)
        Me.numDaysTilExpire.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.numDaysTilExpire.Name = "numDaysTilExpire"
        Me.numDaysTilExpire.Size = New System.Drawing.Size(49, 20)
        Me.numDaysTilExpire.TabIndex = 4
        Me.numDaysTilExpire.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(42, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(194, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Number of days warning until expiration:"
        '
        'UiGroupBox5
        '
        Me.UiGroupBox5.Controls.Add(Me.radioICONupdate)
        Me.UiGroupBox5.Controls.Add(Me.radioNoUpdate)
        Me.UiGroupBox5.Location = New System.Drawing.Point(26, 86)
        Me.UiGroupBox5.Name = "UiGroupBox5"
        Me.UiGroupBox5.Size = New System.Drawing.Size(422, 126)
        Me.UiGroupBox5.TabIndex = 1
        Me.UiGroupBox5.Text = "Auto-Update Options"
        '
        'radioICONupdate
        '
        Me.radioICONupdate.Checked = True
        Me.radioICONupdate.Location = New System.Drawing.Point(23, 58)
        Me.radioICONupdate.Name = "radioICONupdate"
        Me.radioICONupdate.Size = New System.Drawing.Size(367, 58)
        Me.radioICONupdate.TabIndex = 1
        Me.radioICONupdate.Text = resources.GetString("radioICONupdate.Text")
        '
        'radioNoUpdate
        '
        Me.radioNoUpdate.Location = New System.Drawing.Point(23, 26)
        Me.radioNoUpdate.Name = "radioNoUpdate"
        Me.radioNoUpdate.Size = New System.Drawing.Size(350, 23)
        Me.radioNoUpdate.TabIndex = 0
        Me.radioNoUpdate.TabStop = False
        Me.radioNoUpdate.Text = "Do not perform automatic updates."
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(23, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(399, 63)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'jabSourcePage
        '
        Me.jabSourcePage.Controls.Add(Me.Label8)
        Me.jabSourcePage.Controls.Add(Me.chkboxCiteSrcForName)
        Me.jabSourcePage.Controls.Add(Me.chkSrcSplitter)
        Me.jabSourcePage.Controls.Add(Me.gboxSourceLists)
        Me.jabSourcePage.Key = "keySources"
        Me.jabSourcePage.Location = New System.Drawing.Point(1, 21)
        Me.jabSourcePage.Name = "jabSourcePage"
        Me.jabSourcePage.Size = New System.Drawing.Size(525, 320)
        Me.jabSourcePage.TabIndex = 4
        Me.jabSourcePage.Text = "Sources"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(35, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "When exporting documents:"
        '
        'chkboxCiteSrcForName
        '
        Me.chkboxCiteSrcForName.Location = New System.Drawing.Point(38, 200)
        Me.chkboxCiteSrcForName.Name = "chkboxCiteSrcForName"
        Me.chkboxCiteSrcForName.Size = New System.Drawing.Size(348, 28)
        Me.chkboxCiteSrcForName.TabIndex = 9
        Me.chkboxCiteSrcForName.Text = "Cite the document's source for each person's name (otherwise only cite names that match name in document details)"
        '
        'chkSrcSplitter
        '
        Me.chkSrcSplitter.Location = New System.Drawing.Point(37, 234)
        Me.chkSrcSplitter.Name = "chkSrcSplitter"
        Me.chkSrcSplitter.Size = New System.Drawing.Size(386, 33)
        Me.chkSrcSplitter.TabIndex = 1
        Me.chkSrcSplitter.Text = "Export sources with details in title (source splitter) instead of in citation details (source lumper).  Applies to census documents only."
        Me.chkSrcSplitter.Visible = False
        '
        'gboxSourceLists
        '
        Me.gboxSourceLists.Controls.Add(Me.optSourceLabel)
        Me.gboxSourceLists.Controls.Add(Me.optSourceTitle)
        Me.gboxSourceLists.Location = New System.Drawing.Point(28, 34)
        Me.gboxSourceLists.Name = "gboxSourceLists"
        Me.gboxSourceLists.Size = New System.Drawing.Size(376, 90)
        Me.gboxSourceLists.TabIndex = 0
        Me.gboxSourceLists.TabStop = False
        Me.gboxSourceLists.Text = "Use the following in dropdown lists for Source selections"
        '
        'optSourceLabel
        '
        Me.optSourceLabel.AutoSize = True
        Me.optSourceLabel.Location = New System.Drawing.Point(34, 51)
        Me.optSourceLabel.Name = "optSourceLabel"
        Me.optSourceLabel.Size = New System.Drawing.Size(88, 17)
        Me.optSourceLabel.TabIndex = 1
        Me.optSourceLabel.TabStop = True
        Me.optSourceLabel.Text = "Source Label"
        Me.optSourceLabel.UseVisualStyleBackColor = True
        '
        'optSourceTitle
        '
        Me.optSourceTitle.AutoSize = True
        Me.optSourceTitle.Location = New System.Drawing.Point(34, 28)
        Me.optSourceTitle.Name = "optSourceTitle"
        Me.optSourceTitle.Size = New System.Drawing.Size(82, 17)
        Me.optSourceTitle.TabIndex = 0
        Me.optSourceTitle.TabStop = True
        Me.optSourceTitle.Text = "Source Title"
        Me.optSourceTitle.UseVisualStyleBackColor = True
        '
        'jabDocumentsPage
        '
        Me.jabDocumentsPage.Controls.Add(Me.chkboxAskDeath)
        Me.jabDocumentsPage.Controls.Add(Me.chkboxAskMarriage)
        Me.jabDocumentsPage.Controls.Add(Me.chkboxAskBirth)
        Me.jabDocumentsPage.Controls.Add(Me.chkboxAutoVital)
        Me.jabDocumentsPage.Controls.Add(Me.Label6)
        Me.jabDocumentsPage.Controls.Add(Me.chkMsgPFN)
        Me.jabDocumentsPage.Controls.Add(Me.chkDuplPFN)
        Me.jabDocumentsPage.Key = "keyDocuments"
        Me.jabDocumentsPage.Location = New System.Drawing.Point(1, 21)
        Me.jabDocumentsPage.Name = "jabDocumentsPage"
        Me.jabDocumentsPage.Size = New System.Drawing.Size(525, 320)
        Me.jabDocumentsPage.TabIndex = 5
        Me.jabDocumentsPage.Text = "Documents"
        '
        'chkboxAskDeath
        '
        Me.chkboxAskDeath.Location = New System.Drawing.Point(24, 195)
        Me.chkboxAskDeath.Name = "chkboxAskDeath"
        Me.chkboxAskDeath.Size = New System.Drawing.Size(435, 23)
        Me.chkboxAskDeath.TabIndex = 6
        Me.chkboxAskDeath.Text = "Ask to overwrite a person's death date if death record document is saved."
        '
        'chkboxAskMarriage
        '
        Me.chkboxAskMarriage.Location = New System.Drawing.Point(24, 166)
        Me.chkboxAskMarriage.Name = "chkboxAskMarriage"
        Me.chkboxAskMarriage.Size = New System.Drawing.Size(453, 23)
        Me.chkboxAskMarriage.TabIndex = 5
        Me.chkboxAskMarriage.Text = "Ask to overwrite a person's marriage date if marriage record document is saved."
        '
        'chkboxAskBirth
        '
        Me.chkboxAskBirth.Location = New System.Drawing.Point(24, 137)
        Me.chkboxAskBirth.Name = "chkboxAskBirth"
        Me.chkboxAskBirth.Size = New System.Drawing.Size(424, 23)
        Me.chkboxAskBirth.TabIndex = 4
        Me.chkboxAskBirth.Text = "Ask to overwrite a person's birth date if birth record document is saved."
        '
        'chkboxAutoVital
        '
        Me.chkboxAutoVital.Location = New System.Drawing.Point(24, 95)
        Me.chkboxAutoVital.Name = "chkboxAutoVital"
        Me.chkboxAutoVital.Size = New System.Drawing.Size(335, 36)
        Me.chkboxAutoVital.TabIndex = 3
        Me.chkboxAutoVital.Text = "Auto fill birth / death vital fields if blank, from document data"
        Me.ToolTip1.SetToolTip(Me.chkboxAutoVital, "Update person's birth or death date if contained in the doucment (any type), and the peron's vital data field is blank.")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "When saving documents:"
        '
        'chkMsgPFN
        '
        Me.chkMsgPFN.Location = New System.Drawing.Point(24, 66)
        Me.chkMsgPFN.Name = "chkMsgPFN"
        Me.chkMsgPFN.Size = New System.Drawing.Size(310, 23)
        Me.chkMsgPFN.TabIndex = 1
        Me.chkMsgPFN.Text = "Popup Warning if Personal File # is missing."
        '
        'chkDuplPFN
        '
        Me.chkDuplPFN.Location = New System.Drawing.Point(24, 37)
        Me.chkDuplPFN.Name = "chkDuplPFN"
        Me.chkDuplPFN.Size = New System.Drawing.Size(310, 23)
        Me.chkDuplPFN.TabIndex = 0
        Me.chkDuplPFN.Text = "Popup Warning if Personal File # is duplicate."
        '
        'jabCensusPage
        '
        Me.jabCensusPage.Controls.Add(Me.UiGroupBox7)
        Me.jabCensusPage.Key = "keyCensuses"
        Me.jabCensusPage.Location = New System.Drawing.Point(1, 21)
        Me.jabCensusPage.Name = "jabCensusPage"
        Me.jabCensusPage.Size = New System.Drawing.Size(501, 320)
        Me.jabCensusPage.TabIndex = 6
        Me.jabCensusPage.Text = "Censuses"
        '
        'UiGroupBox7
        '
        Me.UiGroupBox7.Controls.Add(Me.optUS)
        Me.UiGroupBox7.Controls.Add(Me.optUK)
        Me.UiGroupBox7.Controls.Add(Me.optNorway)
        Me.UiGroupBox7.Controls.Add(Me.optIreland)
        Me.UiGroupBox7.Controls.Add(Me.optGermany)
        Me.UiGroupBox7.Controls.Add(Me.optFrance)
        Me.UiGroupBox7.Controls.Add(Me.optCanada)
        Me.UiGroupBox7.Location = New System.Drawing.Point(18, 14)
        Me.UiGroupBox7.Name = "UiGroupBox7"
        Me.UiGroupBox7.Size = New System.Drawing.Size(181, 234)
        Me.UiGroupBox7.TabIndex = 0
        Me.UiGroupBox7.Text = "Display in the Explorer Bar"
        '
        'optUS
        '
        Me.optUS.Location = New System.Drawing.Point(24, 194)
        Me.optUS.Name = "optUS"
        Me.optUS.Size = New System.Drawing.Size(104, 23)
        Me.optUS.TabIndex = 6
        Me.optUS.Text = "U.S. Censuses"
        '
        'optUK
        '
        Me.optUK.Location = New System.Drawing.Point(24, 165)
        Me.optUK.Name = "optUK"
        Me.optUK.Size = New System.Drawing.Size(104, 23)
        Me.optUK.TabIndex = 5
        Me.optUK.Text = "U.K. Censuses"
        '
        'optNorway
        '
        Me.optNorway.Location = New System.Drawing.Point(24, 136)
        Me.optNorway.Name = "optNorway"
        Me.optNorway.Size = New System.Drawing.Size(139, 23)
        Me.optNorway.TabIndex = 4
        Me.optNorway.Text = "Norwegian Censuses"
        '
        'optIreland
        '
        Me.optIreland.Location = New System.Drawing.Point(24, 107)
        Me.optIreland.Name = "optIreland"
        Me.optIreland.Size = New System.Drawing.Size(139, 23)
        Me.optIreland.TabIndex = 3
        Me.optIreland.Text = "Irish Censuses"
        '
        'optGermany
        '
        Me.optGermany.Location = New System.Drawing.Point(24, 78)
        Me.optGermany.Name = "optGermany"
        Me.optGermany.Size = New System.Drawing.Size(139, 23)
        Me.optGermany.TabIndex = 2
        Me.optGermany.Text = "German Censuses"
        '
        'optFrance
        '
        Me.optFrance.Location = New System.Drawing.Point(24, 49)
        Me.optFrance.Name = "optFrance"
        Me.optFrance.Size = New System.Drawing.Size(139, 23)
        Me.optFrance.TabIndex = 1
        Me.optFrance.Text = "French Censuses"
        '
        'optCanada
        '
        Me.optCanada.Location = New System.Drawing.Point(24, 20)
        Me.optCanada.Name = "optCanada"
        Me.optCanada.Size = New System.Drawing.Size(139, 23)
        Me.optCanada.TabIndex = 0
        Me.optCanada.Text = "Canadian Censuses"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'frmOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(559, 412)
        Me.Controls.Add(Me.UiTab1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.btnReset)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.numMaxMRUs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        CType(Me.UiGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox3.ResumeLayout(False)
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.jabStartupPage.ResumeLayout(False)
        CType(Me.UiGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox6.ResumeLayout(False)
        Me.jabImportPage.ResumeLayout(False)
        CType(Me.UiGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox4.ResumeLayout(False)
        Me.UiGroupBox4.PerformLayout()
        Me.jabMediaPage.ResumeLayout(False)
        Me.jabMediaPage.PerformLayout()
        Me.jabUpdatePage.ResumeLayout(False)
        CType(Me.UiGroupBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox8.ResumeLayout(False)
        Me.UiGroupBox8.PerformLayout()
        CType(Me.numDaysTilExpire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox5.ResumeLayout(False)
        Me.jabSourcePage.ResumeLayout(False)
        Me.jabSourcePage.PerformLayout()
        Me.gboxSourceLists.ResumeLayout(False)
        Me.gboxSourceLists.PerformLayout()
        Me.jabDocumentsPage.ResumeLayout(False)
        Me.jabDocumentsPage.PerformLayout()
        Me.jabCensusPage.ResumeLayout(False)
        CType(Me.UiGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents optDBOpenPrev As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UiRadioButton1 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optDBOpenNew As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optUserNamePrev As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optUserNameNew As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents btnChange As Janus.Windows.EditControls.UIButton
    Friend WithEvents UiGroupBox3 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents chkCompactOnExit As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkArchiveOnExit As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents jabStartupPage As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jabImportPage As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jabMediaPage As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiGroupBox4 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cboMonthName As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkMonthCAPS As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents btnFindRoot As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtRootDir As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnFindRoot1 As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtRootDirDef As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentUser As System.Windows.Forms.Label
    Friend WithEvents chkAlertCompact As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents jabUpdatePage As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiGroupBox5 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents radioICONupdate As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radioNoUpdate As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents jabSourcePage As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents gboxSourceLists As System.Windows.Forms.GroupBox
    Friend WithEvents optSourceTitle As System.Windows.Forms.RadioButton
    Friend WithEvents optSourceLabel As System.Windows.Forms.RadioButton
    Friend WithEvents jabDocumentsPage As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkMsgPFN As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkDuplPFN As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkArchiveDate As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiGroupBox6 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents optTreeDisplay As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optGridDisplay As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents jabCensusPage As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiGroupBox7 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents optUS As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents optUK As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents optNorway As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents optIreland As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents optGermany As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents optFrance As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents optCanada As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents numMaxMRUs As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkboxAskDeath As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkboxAskMarriage As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkboxAskBirth As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkboxAutoVital As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents UiGroupBox8 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents chkbxShowExpireWarning As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents numDaysTilExpire As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkboxDoNotUseIE As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkSrcSplitter As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkShowLogSuccess As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkboxCiteSrcForName As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents btnReset As Janus.Windows.EditControls.UIButton
End Class
