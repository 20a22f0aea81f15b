#Region "Imports"

Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Infralution.Controls

#End Region

Partial Public Class frm1880DDDDetail
	Inherits System.Windows.Forms.Form

#Region "Windows Code"
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1880DDDDetail))
		Me.Details = New System.Windows.Forms.TabPage
		Me.lblDate = New System.Windows.Forms.Label
		Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
		Me.btnExit1 = New Janus.Windows.EditControls.UIButton
		Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
		Me.btnCancel1 = New Janus.Windows.EditControls.UIButton
		Me.cboPlace = New Janus.Windows.EditControls.UIComboBox
		Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
		Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
		Me.txtYearDischarge = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtTotalTime = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtIllnessOccured = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtSelfSupporting = New Janus.Windows.GridEX.EditControls.EditBox
		Me.cboCounty = New Janus.Windows.EditControls.UIComboBox
		Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
		Me.cboCity = New Janus.Windows.EditControls.UIComboBox
		Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
		Me.txtLineN = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPageN = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
		Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
		Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label67 = New System.Windows.Forms.Label
		Me.Label69 = New System.Windows.Forms.Label
		Me.Label57 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label73 = New System.Windows.Forms.Label
		Me.Label74 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Disease_Idiots = New System.Windows.Forms.TabPage
		Me.btnExit4 = New Janus.Windows.EditControls.UIButton
		Me.btnCancel4 = New Janus.Windows.EditControls.UIButton
		Me.chkLeft = New Janus.Windows.EditControls.UICheckBox
		Me.chkRigth = New Janus.Windows.EditControls.UICheckBox
		Me.chkParalyzed = New Janus.Windows.EditControls.UICheckBox
		Me.chkEpileptic = New Janus.Windows.EditControls.UICheckBox
		Me.chkDeaf = New Janus.Windows.EditControls.UICheckBox
		Me.chkBlind = New Janus.Windows.EditControls.UICheckBox
		Me.chkInsane = New Janus.Windows.EditControls.UICheckBox
		Me.chkIdiots_Homicidal = New Janus.Windows.EditControls.UICheckBox
		Me.chkIdiots_Suicidal = New Janus.Windows.EditControls.UICheckBox
		Me.chkIdiots_Epileptic = New Janus.Windows.EditControls.UICheckBox
		Me.txtSizeHead = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtCauseOfIdiocy = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtRequireRestaran = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtLocakedCell = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtAgeFirstAttack = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtTotalAttack = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtDurationAttack = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtFormDisease = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPayPatient = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label26 = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label24 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label110 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label72 = New System.Windows.Forms.Label
		Me.Label64 = New System.Windows.Forms.Label
		Me.Label56 = New System.Windows.Forms.Label
		Me.Label58 = New System.Windows.Forms.Label
		Me.Label59 = New System.Windows.Forms.Label
		Me.Label52 = New System.Windows.Forms.Label
		Me.Label53 = New System.Windows.Forms.Label
		Me.Label46 = New System.Windows.Forms.Label
		Me.Label41 = New System.Windows.Forms.Label
		Me.Label43 = New System.Windows.Forms.Label
		Me.Label44 = New System.Windows.Forms.Label
		Me.Deaf_Blind = New System.Windows.Forms.TabPage
		Me.btnExit3 = New Janus.Windows.EditControls.UIButton
		Me.btnCancel3 = New Janus.Windows.EditControls.UIButton
		Me.txtBlindCause = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtBlindForm = New Janus.Windows.GridEX.EditControls.EditBox
		Me.chkBlindDeafMute = New Janus.Windows.EditControls.UICheckBox
		Me.chkBlindIdiotic = New Janus.Windows.EditControls.UICheckBox
		Me.chkBlindInsane = New Janus.Windows.EditControls.UICheckBox
		Me.chlBlindSemi = New Janus.Windows.EditControls.UICheckBox
		Me.chlBlindTotallyBlind = New Janus.Windows.EditControls.UICheckBox
		Me.chkDeafBlind = New Janus.Windows.EditControls.UICheckBox
		Me.chkDeafIdiotic = New Janus.Windows.EditControls.UICheckBox
		Me.chkDeafInsane = New Janus.Windows.EditControls.UICheckBox
		Me.chkSemiDeaf = New Janus.Windows.EditControls.UICheckBox
		Me.chkSemiMute = New Janus.Windows.EditControls.UICheckBox
		Me.txtCauseDeafness = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label27 = New System.Windows.Forms.Label
		Me.Label28 = New System.Windows.Forms.Label
		Me.Label55 = New System.Windows.Forms.Label
		Me.Label61 = New System.Windows.Forms.Label
		Me.Label75 = New System.Windows.Forms.Label
		Me.Label38 = New System.Windows.Forms.Label
		Me.Label42 = New System.Windows.Forms.Label
		Me.Label45 = New System.Windows.Forms.Label
		Me.Label47 = New System.Windows.Forms.Label
		Me.Label49 = New System.Windows.Forms.Label
		Me.Label54 = New System.Windows.Forms.Label
		Me.Label70 = New System.Windows.Forms.Label
		Me.Homeless_Prisoners = New System.Windows.Forms.TabPage
		Me.btnExit2 = New Janus.Windows.EditControls.UIButton
		Me.btnCancel2 = New Janus.Windows.EditControls.UIButton
		Me.chkHomeless_Idiot = New Janus.Windows.EditControls.UICheckBox
		Me.chkHomeless_Deaf = New Janus.Windows.EditControls.UICheckBox
		Me.chkHomeless_Blind = New Janus.Windows.EditControls.UICheckBox
		Me.chkPrison_ImprisonedInsarity = New Janus.Windows.EditControls.UICheckBox
		Me.chkPrison_Imprisoned = New Janus.Windows.EditControls.UICheckBox
		Me.chkPrison_Held = New Janus.Windows.EditControls.UICheckBox
		Me.chkPrison_AwaitingRemoval = New Janus.Windows.EditControls.UICheckBox
		Me.chkPrison_AwaitingExecution = New Janus.Windows.EditControls.UICheckBox
		Me.chkPrison_ServingFine = New Janus.Windows.EditControls.UICheckBox
		Me.chkPrison_Serving = New Janus.Windows.EditControls.UICheckBox
		Me.chkPrison_Awaiting = New Janus.Windows.EditControls.UICheckBox
		Me.txtPrison_Prisoner = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPrison_Inside = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPrison_Labor = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPrison_Years = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPrison_Days = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPrison_Fine = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPrison_Alleged = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPrison_Date = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPrison_US = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtHomeless_Rescued = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtHomeless_Respectable = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtHomeless_Convicted = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtHomeless_EverArested = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtHomeless_Separated = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtHomeless_Illegimate = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtHomeless_YearAdmitted = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtHomeless_Born = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtHomeless_Parents = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtHomeless_Abandoned = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtHomeless_Mother = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtHomeless_Father = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label68 = New System.Windows.Forms.Label
		Me.Label71 = New System.Windows.Forms.Label
		Me.Label66 = New System.Windows.Forms.Label
		Me.Label65 = New System.Windows.Forms.Label
		Me.Label63 = New System.Windows.Forms.Label
		Me.Label62 = New System.Windows.Forms.Label
		Me.Label60 = New System.Windows.Forms.Label
		Me.Label51 = New System.Windows.Forms.Label
		Me.Label50 = New System.Windows.Forms.Label
		Me.Label40 = New System.Windows.Forms.Label
		Me.Label48 = New System.Windows.Forms.Label
		Me.Label36 = New System.Windows.Forms.Label
		Me.Label37 = New System.Windows.Forms.Label
		Me.Label39 = New System.Windows.Forms.Label
		Me.Label33 = New System.Windows.Forms.Label
		Me.Label34 = New System.Windows.Forms.Label
		Me.Label35 = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.Label31 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Label29 = New System.Windows.Forms.Label
		Me.Label30 = New System.Windows.Forms.Label
		Me.Label197 = New System.Windows.Forms.Label
		Me.Label112 = New System.Windows.Forms.Label
		Me.Label152 = New System.Windows.Forms.Label
		Me.Label157 = New System.Windows.Forms.Label
		Me.Label172 = New System.Windows.Forms.Label
		Me.Label183 = New System.Windows.Forms.Label
		Me.Label185 = New System.Windows.Forms.Label
		Me.Label188 = New System.Windows.Forms.Label
		Me.Label190 = New System.Windows.Forms.Label
		Me.Label191 = New System.Windows.Forms.Label
		Me.Label192 = New System.Windows.Forms.Label
		Me.Label193 = New System.Windows.Forms.Label
		Me.Label109 = New System.Windows.Forms.Label
		Me.Paupers = New System.Windows.Forms.TabPage
		Me.btnExit5 = New Janus.Windows.EditControls.UIButton
		Me.btnCancel5 = New Janus.Windows.EditControls.UIButton
		Me.txtPauper_Sisters = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_Brothers = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_Dauther = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_Sons = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_Fother = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_Mother = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_Wife = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_Husband = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_DateAdmitted = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_Born = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_Disability = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_Convicted = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_Epileptic = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_Habitually = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPauper_AbleBodied = New Janus.Windows.GridEX.EditControls.EditBox
		Me.chkPauper_Idiotic = New Janus.Windows.EditControls.UICheckBox
		Me.chkPauper_Insane = New Janus.Windows.EditControls.UICheckBox
		Me.chkPauper_Deaf = New Janus.Windows.EditControls.UICheckBox
		Me.chkPauper_Blind = New Janus.Windows.EditControls.UICheckBox
		Me.chkPauper_CostInstitution = New Janus.Windows.EditControls.UICheckBox
		Me.chkPauper_CostState = New Janus.Windows.EditControls.UICheckBox
		Me.chkPauper_CostCountry = New Janus.Windows.EditControls.UICheckBox
		Me.chkPauper_Cost = New Janus.Windows.EditControls.UICheckBox
		Me.Label94 = New System.Windows.Forms.Label
		Me.Label91 = New System.Windows.Forms.Label
		Me.Label92 = New System.Windows.Forms.Label
		Me.Label93 = New System.Windows.Forms.Label
		Me.Label89 = New System.Windows.Forms.Label
		Me.Label87 = New System.Windows.Forms.Label
		Me.Label88 = New System.Windows.Forms.Label
		Me.Label90 = New System.Windows.Forms.Label
		Me.Label85 = New System.Windows.Forms.Label
		Me.Label86 = New System.Windows.Forms.Label
		Me.Label84 = New System.Windows.Forms.Label
		Me.Label83 = New System.Windows.Forms.Label
		Me.Label81 = New System.Windows.Forms.Label
		Me.Label82 = New System.Windows.Forms.Label
		Me.Label80 = New System.Windows.Forms.Label
		Me.Label76 = New System.Windows.Forms.Label
		Me.Label77 = New System.Windows.Forms.Label
		Me.Label78 = New System.Windows.Forms.Label
		Me.Label79 = New System.Windows.Forms.Label
		Me.Label273 = New System.Windows.Forms.Label
		Me.Label274 = New System.Windows.Forms.Label
		Me.Label244 = New System.Windows.Forms.Label
		Me.Label247 = New System.Windows.Forms.Label
		Me.Label262 = New System.Windows.Forms.Label
		Me.Label264 = New System.Windows.Forms.Label
		Me.Label265 = New System.Windows.Forms.Label
		Me.tabDDD = New System.Windows.Forms.TabControl
		Me.Details.SuspendLayout()
		Me.cmsCombos.SuspendLayout()
		Me.Disease_Idiots.SuspendLayout()
		Me.Deaf_Blind.SuspendLayout()
		Me.Homeless_Prisoners.SuspendLayout()
		Me.Paupers.SuspendLayout()
		Me.tabDDD.SuspendLayout()
		Me.SuspendLayout()
		'
		'Details
		'
		Me.Details.Controls.Add(Me.lblDate)
		Me.Details.Controls.Add(Me.txtRemarks)
		Me.Details.Controls.Add(Me.btnExit1)
		Me.Details.Controls.Add(Me.btnCancel1)
		Me.Details.Controls.Add(Me.cboPlace)
		Me.Details.Controls.Add(Me.txtYearDischarge)
		Me.Details.Controls.Add(Me.txtTotalTime)
		Me.Details.Controls.Add(Me.txtIllnessOccured)
		Me.Details.Controls.Add(Me.txtSelfSupporting)
		Me.Details.Controls.Add(Me.cboCounty)
		Me.Details.Controls.Add(Me.cboGiven)
		Me.Details.Controls.Add(Me.cboCity)
		Me.Details.Controls.Add(Me.cboSurname)
		Me.Details.Controls.Add(Me.txtLineN)
		Me.Details.Controls.Add(Me.txtPageN)
		Me.Details.Controls.Add(Me.txtPage)
		Me.Details.Controls.Add(Me.txtLine)
		Me.Details.Controls.Add(Me.cboMonth)
		Me.Details.Controls.Add(Me.txtDay)
		Me.Details.Controls.Add(Me.Label3)
		Me.Details.Controls.Add(Me.Label67)
		Me.Details.Controls.Add(Me.Label69)
		Me.Details.Controls.Add(Me.Label57)
		Me.Details.Controls.Add(Me.Label11)
		Me.Details.Controls.Add(Me.Label8)
		Me.Details.Controls.Add(Me.Label73)
		Me.Details.Controls.Add(Me.Label74)
		Me.Details.Controls.Add(Me.Label16)
		Me.Details.Controls.Add(Me.Label13)
		Me.Details.Controls.Add(Me.Label19)
		Me.Details.Controls.Add(Me.Label10)
		Me.Details.Controls.Add(Me.Label7)
		Me.Details.Controls.Add(Me.Label6)
		Me.Details.Controls.Add(Me.Label5)
		Me.Details.Controls.Add(Me.Label2)
		Me.Details.Controls.Add(Me.Label1)
		Me.Details.Location = New System.Drawing.Point(4, 22)
		Me.Details.Name = "Details"
		Me.Details.Size = New System.Drawing.Size(696, 382)
		Me.Details.TabIndex = 0
		Me.Details.Text = "Details"
		'
		'lblDate
		'
		Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDate.Location = New System.Drawing.Point(368, 9)
		Me.lblDate.Name = "lblDate"
		Me.lblDate.Size = New System.Drawing.Size(40, 20)
		Me.lblDate.TabIndex = 783
		Me.lblDate.Text = "1830"
		Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtRemarks
		'
		Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRemarks.Location = New System.Drawing.Point(72, 264)
		Me.txtRemarks.Multiline = True
		Me.txtRemarks.Name = "txtRemarks"
		Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtRemarks.Size = New System.Drawing.Size(501, 96)
		Me.txtRemarks.TabIndex = 16
		Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'btnExit1
		'
		Me.btnExit1.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.btnExit1.HotImageIndex = 3
		Me.btnExit1.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
		Me.btnExit1.ImageIndex = 2
		Me.btnExit1.ImageList = Me.ImageList2
		Me.btnExit1.ImageSize = New System.Drawing.Size(24, 24)
		Me.btnExit1.Location = New System.Drawing.Point(593, 264)
		Me.btnExit1.Name = "btnExit1"
		Me.btnExit1.Size = New System.Drawing.Size(81, 35)
		Me.btnExit1.TabIndex = 17
		Me.btnExit1.Text = "Ok"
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
		'btnCancel1
		'
		Me.btnCancel1.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel1.HotImageIndex = 1
		Me.btnCancel1.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
		Me.btnCancel1.ImageIndex = 0
		Me.btnCancel1.ImageList = Me.ImageList2
		Me.btnCancel1.ImageSize = New System.Drawing.Size(24, 24)
		Me.btnCancel1.Location = New System.Drawing.Point(593, 325)
		Me.btnCancel1.Name = "btnCancel1"
		Me.btnCancel1.Size = New System.Drawing.Size(81, 35)
		Me.btnCancel1.TabIndex = 18
		Me.btnCancel1.Text = "Cancel"
		'
		'cboPlace
		'
		Me.cboPlace.ContextMenuStrip = Me.cmsCombos
		Me.cboPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboPlace.Location = New System.Drawing.Point(40, 224)
		Me.cboPlace.Name = "cboPlace"
		Me.cboPlace.Size = New System.Drawing.Size(216, 22)
		Me.cboPlace.TabIndex = 13
		Me.cboPlace.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
		'
		'cmsCombos
		'
		Me.cmsCombos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiPaste, Me.ToolStripMenuItem1, Me.tsmiListEditor})
		Me.cmsCombos.Name = "cmsCombos"
		Me.cmsCombos.Size = New System.Drawing.Size(127, 76)
		'
		'tsmiCopy
		'
		Me.tsmiCopy.Name = "tsmiCopy"
		Me.tsmiCopy.Size = New System.Drawing.Size(126, 22)
		Me.tsmiCopy.Text = "Copy"
		'
		'tsmiPaste
		'
		Me.tsmiPaste.Name = "tsmiPaste"
		Me.tsmiPaste.Size = New System.Drawing.Size(126, 22)
		Me.tsmiPaste.Text = "Paste"
		'
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(123, 6)
		'
		'tsmiListEditor
		'
		Me.tsmiListEditor.Name = "tsmiListEditor"
		Me.tsmiListEditor.Size = New System.Drawing.Size(126, 22)
		Me.tsmiListEditor.Text = "List Editor"
		'
		'txtYearDischarge
		'
		Me.txtYearDischarge.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtYearDischarge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtYearDischarge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtYearDischarge.Location = New System.Drawing.Point(448, 224)
		Me.txtYearDischarge.Name = "txtYearDischarge"
		Me.txtYearDischarge.Size = New System.Drawing.Size(32, 22)
		Me.txtYearDischarge.TabIndex = 15
		Me.txtYearDischarge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtYearDischarge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'txtTotalTime
		'
		Me.txtTotalTime.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtTotalTime.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtTotalTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTotalTime.Location = New System.Drawing.Point(352, 224)
		Me.txtTotalTime.Name = "txtTotalTime"
		Me.txtTotalTime.Size = New System.Drawing.Size(32, 22)
		Me.txtTotalTime.TabIndex = 14
		Me.txtTotalTime.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtTotalTime.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'txtIllnessOccured
		'
		Me.txtIllnessOccured.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtIllnessOccured.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtIllnessOccured.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIllnessOccured.Location = New System.Drawing.Point(528, 144)
		Me.txtIllnessOccured.Name = "txtIllnessOccured"
		Me.txtIllnessOccured.Size = New System.Drawing.Size(32, 22)
		Me.txtIllnessOccured.TabIndex = 12
		Me.txtIllnessOccured.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtIllnessOccured.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'txtSelfSupporting
		'
		Me.txtSelfSupporting.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtSelfSupporting.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtSelfSupporting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSelfSupporting.Location = New System.Drawing.Point(280, 144)
		Me.txtSelfSupporting.Name = "txtSelfSupporting"
		Me.txtSelfSupporting.Size = New System.Drawing.Size(32, 22)
		Me.txtSelfSupporting.TabIndex = 11
		Me.txtSelfSupporting.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtSelfSupporting.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'cboCounty
		'
		Me.cboCounty.ContextMenuStrip = Me.cmsCombos
		Me.cboCounty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboCounty.Location = New System.Drawing.Point(432, 104)
		Me.cboCounty.Name = "cboCounty"
		Me.cboCounty.Size = New System.Drawing.Size(216, 22)
		Me.cboCounty.TabIndex = 10
		Me.cboCounty.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
		'
		'cboGiven
		'
		Me.cboGiven.ContextMenuStrip = Me.cmsCombos
		Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboGiven.Location = New System.Drawing.Point(432, 40)
		Me.cboGiven.Name = "cboGiven"
		Me.cboGiven.Size = New System.Drawing.Size(216, 22)
		Me.cboGiven.TabIndex = 8
		Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
		'
		'cboCity
		'
		Me.cboCity.ContextMenuStrip = Me.cmsCombos
		Me.cboCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboCity.Location = New System.Drawing.Point(96, 104)
		Me.cboCity.Name = "cboCity"
		Me.cboCity.Size = New System.Drawing.Size(216, 22)
		Me.cboCity.TabIndex = 9
		Me.cboCity.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
		'
		'cboSurname
		'
		Me.cboSurname.ContextMenuStrip = Me.cmsCombos
		Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSurname.Location = New System.Drawing.Point(96, 40)
		Me.cboSurname.Name = "cboSurname"
		Me.cboSurname.Size = New System.Drawing.Size(216, 22)
		Me.cboSurname.TabIndex = 7
		Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
		'
		'txtLineN
		'
		Me.txtLineN.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtLineN.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtLineN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLineN.Location = New System.Drawing.Point(656, 8)
		Me.txtLineN.Name = "txtLineN"
		Me.txtLineN.Size = New System.Drawing.Size(32, 22)
		Me.txtLineN.TabIndex = 6
		Me.txtLineN.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtLineN.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'txtPageN
		'
		Me.txtPageN.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtPageN.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtPageN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPageN.Location = New System.Drawing.Point(568, 8)
		Me.txtPageN.Name = "txtPageN"
		Me.txtPageN.Size = New System.Drawing.Size(32, 22)
		Me.txtPageN.TabIndex = 5
		Me.txtPageN.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtPageN.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'txtPage
		'
		Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPage.Location = New System.Drawing.Point(56, 8)
		Me.txtPage.Name = "txtPage"
		Me.txtPage.Size = New System.Drawing.Size(32, 22)
		Me.txtPage.TabIndex = 0
		Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'txtLine
		'
		Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLine.Location = New System.Drawing.Point(480, 8)
		Me.txtLine.Name = "txtLine"
		Me.txtLine.Size = New System.Drawing.Size(32, 22)
		Me.txtLine.TabIndex = 4
		Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'cboMonth
		'
		Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboMonth.Location = New System.Drawing.Point(224, 8)
		Me.cboMonth.Name = "cboMonth"
		Me.cboMonth.Size = New System.Drawing.Size(144, 22)
		Me.cboMonth.TabIndex = 2
		Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
		'
		'txtDay
		'
		Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDay.Location = New System.Drawing.Point(184, 8)
		Me.txtDay.Name = "txtDay"
		Me.txtDay.Size = New System.Drawing.Size(32, 22)
		Me.txtDay.TabIndex = 1
		Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label3
		'
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(8, 176)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(264, 20)
		Me.Label3.TabIndex = 782
		Me.Label3.Text = "Hospital/Asylum/Training School/Institution"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label67
		'
		Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label67.Location = New System.Drawing.Point(328, 192)
		Me.Label67.Name = "Label67"
		Me.Label67.Size = New System.Drawing.Size(80, 32)
		Me.Label67.TabIndex = 781
		Me.Label67.Text = "Total time in institutions"
		Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label69
		'
		Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label69.Location = New System.Drawing.Point(24, 200)
		Me.Label69.Name = "Label69"
		Me.Label69.Size = New System.Drawing.Size(248, 16)
		Me.Label69.TabIndex = 780
		Me.Label69.Text = "Inmate of any Institution? If so, where?"
		Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label57
		'
		Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label57.Location = New System.Drawing.Point(432, 192)
		Me.Label57.Name = "Label57"
		Me.Label57.Size = New System.Drawing.Size(72, 32)
		Me.Label57.TabIndex = 779
		Me.Label57.Text = "Year of Discharge"
		Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label11
		'
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.Location = New System.Drawing.Point(344, 144)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(184, 20)
		Me.Label11.TabIndex = 776
		Me.Label11.Text = "Age at which illness occurred"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label8
		'
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.Location = New System.Drawing.Point(8, 144)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(256, 20)
		Me.Label8.TabIndex = 774
		Me.Label8.Text = "Is this person self-supporting, or partly so?"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label73
		'
		Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label73.Location = New System.Drawing.Point(604, 8)
		Me.Label73.Name = "Label73"
		Me.Label73.Size = New System.Drawing.Size(48, 20)
		Me.Label73.TabIndex = 448
		Me.Label73.Text = "# Line"
		Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label74
		'
		Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label74.Location = New System.Drawing.Point(512, 8)
		Me.Label74.Name = "Label74"
		Me.Label74.Size = New System.Drawing.Size(61, 20)
		Me.Label74.TabIndex = 447
		Me.Label74.Text = "# Page"
		Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label16
		'
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.Location = New System.Drawing.Point(8, 72)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(176, 20)
		Me.Label16.TabIndex = 390
		Me.Label16.Text = "Residence When at Home"
		Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label13
		'
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.Location = New System.Drawing.Point(8, 95)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(80, 40)
		Me.Label13.TabIndex = 388
		Me.Label13.Text = "City or Town"
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label19
		'
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.Location = New System.Drawing.Point(8, 264)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(64, 16)
		Me.Label19.TabIndex = 387
		Me.Label19.Text = "Remarks"
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label10
		'
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.Location = New System.Drawing.Point(364, 104)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(60, 20)
		Me.Label10.TabIndex = 384
		Me.Label10.Text = "County"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label7
		'
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.Location = New System.Drawing.Point(331, 39)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(88, 20)
		Me.Label7.TabIndex = 381
		Me.Label7.Text = "Given Name"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label6
		'
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(24, 40)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(64, 20)
		Me.Label6.TabIndex = 380
		Me.Label6.Text = "Surname"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label5
		'
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(424, 8)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(48, 20)
		Me.Label5.TabIndex = 379
		Me.Label5.Text = "Line #"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label2
		'
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(88, 8)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(80, 20)
		Me.Label2.TabIndex = 376
		Me.Label2.Text = "Date Taken"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(3, 7)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(47, 20)
		Me.Label1.TabIndex = 375
		Me.Label1.Text = "Page"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Disease_Idiots
		'
		Me.Disease_Idiots.Controls.Add(Me.btnExit4)
		Me.Disease_Idiots.Controls.Add(Me.btnCancel4)
		Me.Disease_Idiots.Controls.Add(Me.chkLeft)
		Me.Disease_Idiots.Controls.Add(Me.chkRigth)
		Me.Disease_Idiots.Controls.Add(Me.chkParalyzed)
		Me.Disease_Idiots.Controls.Add(Me.chkEpileptic)
		Me.Disease_Idiots.Controls.Add(Me.chkDeaf)
		Me.Disease_Idiots.Controls.Add(Me.chkBlind)
		Me.Disease_Idiots.Controls.Add(Me.chkInsane)
		Me.Disease_Idiots.Controls.Add(Me.chkIdiots_Homicidal)
		Me.Disease_Idiots.Controls.Add(Me.chkIdiots_Suicidal)
		Me.Disease_Idiots.Controls.Add(Me.chkIdiots_Epileptic)
		Me.Disease_Idiots.Controls.Add(Me.txtSizeHead)
		Me.Disease_Idiots.Controls.Add(Me.txtCauseOfIdiocy)
		Me.Disease_Idiots.Controls.Add(Me.txtRequireRestaran)
		Me.Disease_Idiots.Controls.Add(Me.txtLocakedCell)
		Me.Disease_Idiots.Controls.Add(Me.txtAgeFirstAttack)
		Me.Disease_Idiots.Controls.Add(Me.txtTotalAttack)
		Me.Disease_Idiots.Controls.Add(Me.txtDurationAttack)
		Me.Disease_Idiots.Controls.Add(Me.txtFormDisease)
		Me.Disease_Idiots.Controls.Add(Me.txtPayPatient)
		Me.Disease_Idiots.Controls.Add(Me.Label26)
		Me.Disease_Idiots.Controls.Add(Me.Label25)
		Me.Disease_Idiots.Controls.Add(Me.Label24)
		Me.Disease_Idiots.Controls.Add(Me.Label23)
		Me.Disease_Idiots.Controls.Add(Me.Label20)
		Me.Disease_Idiots.Controls.Add(Me.Label21)
		Me.Disease_Idiots.Controls.Add(Me.Label22)
		Me.Disease_Idiots.Controls.Add(Me.Label12)
		Me.Disease_Idiots.Controls.Add(Me.Label9)
		Me.Disease_Idiots.Controls.Add(Me.Label110)
		Me.Disease_Idiots.Controls.Add(Me.Label4)
		Me.Disease_Idiots.Controls.Add(Me.Label72)
		Me.Disease_Idiots.Controls.Add(Me.Label64)
		Me.Disease_Idiots.Controls.Add(Me.Label56)
		Me.Disease_Idiots.Controls.Add(Me.Label58)
		Me.Disease_Idiots.Controls.Add(Me.Label59)
		Me.Disease_Idiots.Controls.Add(Me.Label52)
		Me.Disease_Idiots.Controls.Add(Me.Label53)
		Me.Disease_Idiots.Controls.Add(Me.Label46)
		Me.Disease_Idiots.Controls.Add(Me.Label41)
		Me.Disease_Idiots.Controls.Add(Me.Label43)
		Me.Disease_Idiots.Controls.Add(Me.Label44)
		Me.Disease_Idiots.Location = New System.Drawing.Point(4, 22)
		Me.Disease_Idiots.Name = "Disease_Idiots"
		Me.Disease_Idiots.Size = New System.Drawing.Size(696, 382)
		Me.Disease_Idiots.TabIndex = 1
		Me.Disease_Idiots.Text = "Disease/Idiots"
		Me.Disease_Idiots.Visible = False
		'
		'btnExit4
		'
		Me.btnExit4.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.btnExit4.HotImageIndex = 3
		Me.btnExit4.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
		Me.btnExit4.ImageIndex = 2
		Me.btnExit4.ImageList = Me.ImageList2
		Me.btnExit4.ImageSize = New System.Drawing.Size(24, 24)
		Me.btnExit4.Location = New System.Drawing.Point(599, 276)
		Me.btnExit4.Name = "btnExit4"
		Me.btnExit4.Size = New System.Drawing.Size(81, 35)
		Me.btnExit4.TabIndex = 795
		Me.btnExit4.Text = "Ok"
		'
		'btnCancel4
		'
		Me.btnCancel4.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel4.HotImageIndex = 1
		Me.btnCancel4.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
		Me.btnCancel4.ImageIndex = 0
		Me.btnCancel4.ImageList = Me.ImageList2
		Me.btnCancel4.ImageSize = New System.Drawing.Size(24, 24)
		Me.btnCancel4.Location = New System.Drawing.Point(599, 337)
		Me.btnCancel4.Name = "btnCancel4"
		Me.btnCancel4.Size = New System.Drawing.Size(81, 35)
		Me.btnCancel4.TabIndex = 794
		Me.btnCancel4.Text = "Cancel"
		'
		'chkLeft
		'
		Me.chkLeft.Location = New System.Drawing.Point(552, 256)
		Me.chkLeft.Name = "chkLeft"
		Me.chkLeft.Size = New System.Drawing.Size(16, 23)
		Me.chkLeft.TabIndex = 18
		Me.chkLeft.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
		'
		'chkRigth
		'
		Me.chkRigth.Location = New System.Drawing.Point(480, 256)
		Me.chkRigth.Name = "chkRigth"
		Me.chkRigth.Size = New System.Drawing.Size(16, 23)
		Me.chkRigth.TabIndex = 17
		Me.chkRigth.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
		'
		'chkParalyzed
		'
		Me.chkParalyzed.Location = New System.Drawing.Point(416, 256)
		Me.chkParalyzed.Name = "chkParalyzed"
		Me.chkParalyzed.Size = New System.Drawing.Size(16, 23)
		Me.chkParalyzed.TabIndex = 16
		Me.chkParalyzed.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
		'
		'chkEpileptic
		'
		Me.chkEpileptic.Location = New System.Drawing.Point(304, 256)
		Me.chkEpileptic.Name = "chkEpileptic"
		Me.chkEpileptic.Size = New System.Drawing.Size(16, 23)
		Me.chkEpileptic.TabIndex = 15
		Me.chkEpileptic.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
		InitializeComponentPart2()
		InitializeComponentPart3()
		InitializeComponentPart4()
	End Sub
#End Region

End Class
