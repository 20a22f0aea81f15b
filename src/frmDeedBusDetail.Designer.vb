Partial Class frmDeedBusDetail
#Region "Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeedBusDetail))
		Me.txtDescription = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label22 = New System.Windows.Forms.Label
		Me.txtRange = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtSection = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtTownshipNo = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label16 = New System.Windows.Forms.Label
		Me.txtSize = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label21 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.cboRole = New Janus.Windows.EditControls.UIComboBox
		Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
		Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
		Me.cboPlace = New Janus.Windows.EditControls.UIComboBox
		Me.Label15 = New System.Windows.Forms.Label
		Me.cboState = New Janus.Windows.EditControls.UIComboBox
		Me.Label13 = New System.Windows.Forms.Label
		Me.cboParish = New Janus.Windows.EditControls.UIComboBox
		Me.Label11 = New System.Windows.Forms.Label
		Me.cboCity = New Janus.Windows.EditControls.UIComboBox
		Me.cboTownship = New Janus.Windows.EditControls.UIComboBox
		Me.cboCounty = New Janus.Windows.EditControls.UIComboBox
		Me.cboCountry = New Janus.Windows.EditControls.UIComboBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.txtStreetNumber = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label26 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Page = New System.Windows.Forms.Label
		Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.btnExit = New Janus.Windows.EditControls.UIButton
		Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
		Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtIndustry = New Janus.Windows.GridEX.EditControls.EditBox
		Me.btnCancel = New Janus.Windows.EditControls.UIButton
		Me.txtAKA = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtCost = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox
		Me.cboStreetName = New Janus.Windows.EditControls.UIComboBox
		Me.cmsCombos.SuspendLayout()
		Me.SuspendLayout()
		'
		'txtDescription
		'
		Me.txtDescription.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtDescription.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDescription.Location = New System.Drawing.Point(80, 200)
		Me.txtDescription.Multiline = True
		Me.txtDescription.Name = "txtDescription"
		Me.txtDescription.Size = New System.Drawing.Size(688, 72)
		Me.txtDescription.TabIndex = 19
		Me.txtDescription.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtDescription.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label22
		'
		Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.Location = New System.Drawing.Point(16, 192)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(56, 40)
		Me.Label22.TabIndex = 456
		Me.Label22.Text = "Descrip-tion"
		Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtRange
		'
		Me.txtRange.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtRange.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRange.Location = New System.Drawing.Point(392, 168)
		Me.txtRange.Name = "txtRange"
		Me.txtRange.Size = New System.Drawing.Size(48, 22)
		Me.txtRange.TabIndex = 16
		Me.txtRange.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtRange.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(328, 168)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(56, 20)
		Me.Label1.TabIndex = 455
		Me.Label1.Text = "Range #"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtSection
		'
		Me.txtSection.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtSection.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSection.Location = New System.Drawing.Point(648, 168)
		Me.txtSection.Name = "txtSection"
		Me.txtSection.Size = New System.Drawing.Size(120, 22)
		Me.txtSection.TabIndex = 18
		Me.txtSection.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtSection.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label3
		'
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(576, 168)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(64, 20)
		Me.Label3.TabIndex = 454
		Me.Label3.Text = "Section #"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtTownshipNo
		'
		Me.txtTownshipNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtTownshipNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtTownshipNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTownshipNo.Location = New System.Drawing.Point(528, 168)
		Me.txtTownshipNo.Name = "txtTownshipNo"
		Me.txtTownshipNo.Size = New System.Drawing.Size(48, 22)
		Me.txtTownshipNo.TabIndex = 17
		Me.txtTownshipNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtTownshipNo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label16
		'
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.Location = New System.Drawing.Point(440, 166)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(80, 24)
		Me.Label16.TabIndex = 453
		Me.Label16.Text = "Township #"
		Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtSize
		'
		Me.txtSize.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtSize.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSize.Location = New System.Drawing.Point(80, 168)
		Me.txtSize.Name = "txtSize"
		Me.txtSize.Size = New System.Drawing.Size(240, 22)
		Me.txtSize.TabIndex = 15
		Me.txtSize.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtSize.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		Me.txtSize.WordWrap = False
		'
		'Label21
		'
		Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.Location = New System.Drawing.Point(8, 160)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(64, 32)
		Me.Label21.TabIndex = 452
		Me.Label21.Text = "Size of Plot"
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label20
		'
		Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.Location = New System.Drawing.Point(8, 280)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(64, 24)
		Me.Label20.TabIndex = 451
		Me.Label20.Text = "Industry"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label18
		'
		Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.Location = New System.Drawing.Point(443, 280)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(39, 20)
		Me.Label18.TabIndex = 449
		Me.Label18.Text = "Role"
		Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'cboRole
		'
		Me.cboRole.ContextMenuStrip = Me.cmsCombos
		Me.cboRole.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboRole.Location = New System.Drawing.Point(488, 280)
		Me.cboRole.Name = "cboRole"
		Me.cboRole.Size = New System.Drawing.Size(280, 22)
		Me.cboRole.TabIndex = 21
		Me.cboRole.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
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
		'cboPlace
		'
		Me.cboPlace.ContextMenuStrip = Me.cmsCombos
		Me.cboPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboPlace.Location = New System.Drawing.Point(80, 136)
		Me.cboPlace.Name = "cboPlace"
		Me.cboPlace.Size = New System.Drawing.Size(456, 22)
		Me.cboPlace.TabIndex = 13
		Me.cboPlace.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'Label15
		'
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.Location = New System.Drawing.Point(24, 128)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(48, 32)
		Me.Label15.TabIndex = 448
		Me.Label15.Text = "Place Name"
		Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'cboState
		'
		Me.cboState.ContextMenuStrip = Me.cmsCombos
		Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboState.Location = New System.Drawing.Point(344, 104)
		Me.cboState.Name = "cboState"
		Me.cboState.Size = New System.Drawing.Size(192, 22)
		Me.cboState.TabIndex = 11
		Me.cboState.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'Label13
		'
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.Location = New System.Drawing.Point(272, 96)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(64, 32)
		Me.Label13.TabIndex = 447
		Me.Label13.Text = "State/ Province"
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'cboParish
		'
		Me.cboParish.ContextMenuStrip = Me.cmsCombos
		Me.cboParish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboParish.Location = New System.Drawing.Point(600, 72)
		Me.cboParish.Name = "cboParish"
		Me.cboParish.Size = New System.Drawing.Size(168, 22)
		Me.cboParish.TabIndex = 9
		Me.cboParish.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'Label11
		'
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.Location = New System.Drawing.Point(544, 72)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(48, 20)
		Me.Label11.TabIndex = 446
		Me.Label11.Text = "Parish"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'cboCity
		'
		Me.cboCity.ContextMenuStrip = Me.cmsCombos
		Me.cboCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboCity.Location = New System.Drawing.Point(80, 72)
		Me.cboCity.Name = "cboCity"
		Me.cboCity.Size = New System.Drawing.Size(192, 22)
		Me.cboCity.TabIndex = 7
		Me.cboCity.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'cboTownship
		'
		Me.cboTownship.ContextMenuStrip = Me.cmsCombos
		Me.cboTownship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboTownship.Location = New System.Drawing.Point(344, 72)
		Me.cboTownship.Name = "cboTownship"
		Me.cboTownship.Size = New System.Drawing.Size(192, 22)
		Me.cboTownship.TabIndex = 8
		Me.cboTownship.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'cboCounty
		'
		Me.cboCounty.ContextMenuStrip = Me.cmsCombos
		Me.cboCounty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboCounty.Location = New System.Drawing.Point(80, 104)
		Me.cboCounty.Name = "cboCounty"
		Me.cboCounty.Size = New System.Drawing.Size(192, 22)
		Me.cboCounty.TabIndex = 10
		Me.cboCounty.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'cboCountry
		'
		Me.cboCountry.ContextMenuStrip = Me.cmsCombos
		Me.cboCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboCountry.Location = New System.Drawing.Point(600, 104)
		Me.cboCountry.Name = "cboCountry"
		Me.cboCountry.Size = New System.Drawing.Size(168, 22)
		Me.cboCountry.TabIndex = 12
		Me.cboCountry.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'Label9
		'
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.Location = New System.Drawing.Point(40, 72)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(32, 20)
		Me.Label9.TabIndex = 445
		Me.Label9.Text = "City"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label10
		'
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.Location = New System.Drawing.Point(272, 72)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(66, 20)
		Me.Label10.TabIndex = 444
		Me.Label10.Text = "Township"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label12
		'
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.Location = New System.Drawing.Point(19, 104)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(53, 20)
		Me.Label12.TabIndex = 443
		Me.Label12.Text = "County"
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label14
		'
		Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.Location = New System.Drawing.Point(536, 104)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(56, 20)
		Me.Label14.TabIndex = 442
		Me.Label14.Text = "Country"
		Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtStreetNumber
		'
		Me.txtStreetNumber.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtStreetNumber.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtStreetNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtStreetNumber.Location = New System.Drawing.Point(360, 40)
		Me.txtStreetNumber.Name = "txtStreetNumber"
		Me.txtStreetNumber.Size = New System.Drawing.Size(48, 22)
		Me.txtStreetNumber.TabIndex = 5
		Me.txtStreetNumber.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtStreetNumber.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label26
		'
		Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.Location = New System.Drawing.Point(304, 40)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(56, 20)
		Me.Label26.TabIndex = 441
		Me.Label26.Text = "Street #"
		Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label5
		'
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(408, 40)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(48, 20)
		Me.Label5.TabIndex = 440
		Me.Label5.Text = "Street"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cboMonth
		'
		Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboMonth.Location = New System.Drawing.Point(120, 40)
		Me.cboMonth.Name = "cboMonth"
		Me.cboMonth.Size = New System.Drawing.Size(128, 22)
		Me.cboMonth.TabIndex = 3
		Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'Label8
		'
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.Location = New System.Drawing.Point(32, 40)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(40, 20)
		Me.Label8.TabIndex = 439
		Me.Label8.Text = "Date"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label4
		'
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(592, 8)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(40, 16)
		Me.Label4.TabIndex = 438
		Me.Label4.Text = "Cost"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Page
		'
		Me.Page.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Page.Location = New System.Drawing.Point(536, 136)
		Me.Page.Name = "Page"
		Me.Page.Size = New System.Drawing.Size(56, 16)
		Me.Page.TabIndex = 437
		Me.Page.Text = "Page(s)"
		Me.Page.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtRemarks
		'
		Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRemarks.Location = New System.Drawing.Point(80, 312)
		Me.txtRemarks.Multiline = True
		Me.txtRemarks.Name = "txtRemarks"
		Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtRemarks.Size = New System.Drawing.Size(594, 80)
		Me.txtRemarks.TabIndex = 22
		Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label2
		'
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(16, 312)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(64, 16)
		Me.Label2.TabIndex = 436
		Me.Label2.Text = "Remarks"
		'
		'Label6
		'
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(8, 0)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(64, 32)
		Me.Label6.TabIndex = 434
		Me.Label6.Text = "Business Name"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'btnExit
		'
		Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.btnExit.HotImageIndex = 3
		Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
		Me.btnExit.ImageIndex = 2
		Me.btnExit.ImageList = Me.ImageList2
		Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
		Me.btnExit.Location = New System.Drawing.Point(687, 312)
		Me.btnExit.Name = "btnExit"
		Me.btnExit.Size = New System.Drawing.Size(81, 28)
		Me.btnExit.TabIndex = 23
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
		'txtPage
		'
		Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPage.Location = New System.Drawing.Point(600, 136)
		Me.txtPage.Name = "txtPage"
		Me.txtPage.Size = New System.Drawing.Size(168, 22)
		Me.txtPage.TabIndex = 14
		Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		Me.txtPage.WordWrap = False
		'
		'txtIndustry
		'
		Me.txtIndustry.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtIndustry.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtIndustry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIndustry.Location = New System.Drawing.Point(80, 280)
		Me.txtIndustry.Name = "txtIndustry"
		Me.txtIndustry.Size = New System.Drawing.Size(360, 22)
		Me.txtIndustry.TabIndex = 20
		Me.txtIndustry.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtIndustry.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		Me.txtIndustry.WordWrap = False
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.HotImageIndex = 1
		Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
		Me.btnCancel.ImageIndex = 0
		Me.btnCancel.ImageList = Me.ImageList2
		Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
		Me.btnCancel.Location = New System.Drawing.Point(687, 352)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(81, 28)
		Me.btnCancel.TabIndex = 24
		Me.btnCancel.Text = "Cancel"
		'
		'txtAKA
		'
		Me.txtAKA.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtAKA.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtAKA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAKA.Location = New System.Drawing.Point(80, 8)
		Me.txtAKA.Name = "txtAKA"
		Me.txtAKA.Size = New System.Drawing.Size(512, 22)
		Me.txtAKA.TabIndex = 0
		Me.txtAKA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtAKA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		Me.txtAKA.WordWrap = False
		'
		'txtCost
		'
		Me.txtCost.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtCost.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCost.Location = New System.Drawing.Point(640, 8)
		Me.txtCost.Name = "txtCost"
		Me.txtCost.Size = New System.Drawing.Size(128, 22)
		Me.txtCost.TabIndex = 1
		Me.txtCost.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtCost.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		Me.txtCost.WordWrap = False
		'
		'txtDay
		'
		Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDay.Location = New System.Drawing.Point(80, 40)
		Me.txtDay.Name = "txtDay"
		Me.txtDay.Size = New System.Drawing.Size(32, 22)
		Me.txtDay.TabIndex = 2
		Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		Me.txtDay.WordWrap = False
		'
		'txtYear
		'
		Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtYear.Location = New System.Drawing.Point(256, 40)
		Me.txtYear.Name = "txtYear"
		Me.txtYear.Size = New System.Drawing.Size(48, 22)
		Me.txtYear.TabIndex = 4
		Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		Me.txtYear.WordWrap = False
		'
		'cboStreetName
		'
		Me.cboStreetName.ContextMenuStrip = Me.cmsCombos
		Me.cboStreetName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboStreetName.Location = New System.Drawing.Point(464, 40)
		Me.cboStreetName.Name = "cboStreetName"
		Me.cboStreetName.Size = New System.Drawing.Size(304, 22)
		Me.cboStreetName.TabIndex = 6
		Me.cboStreetName.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'frmDeedBusDetail
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(776, 398)
		Me.Controls.Add(Me.cboStreetName)
		Me.Controls.Add(Me.txtYear)
		Me.Controls.Add(Me.txtDay)
		Me.Controls.Add(Me.txtCost)
		Me.Controls.Add(Me.txtAKA)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.txtIndustry)
		Me.Controls.Add(Me.Label22)
		Me.Controls.Add(Me.txtRange)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtSection)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.txtTownshipNo)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.txtSize)
		Me.Controls.Add(Me.Label21)
		Me.Controls.Add(Me.Label20)
		Me.Controls.Add(Me.Label18)
		Me.Controls.Add(Me.cboRole)
		Me.Controls.Add(Me.cboPlace)
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.cboState)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.cboParish)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.cboCity)
		Me.Controls.Add(Me.cboTownship)
		Me.Controls.Add(Me.cboCounty)
		Me.Controls.Add(Me.cboCountry)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.txtStreetNumber)
		Me.Controls.Add(Me.Label26)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.cboMonth)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Page)
		Me.Controls.Add(Me.txtRemarks)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.btnExit)
		Me.Controls.Add(Me.txtPage)
		Me.Controls.Add(Me.txtDescription)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Name = "frmDeedBusDetail"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Deed Business Details"
		Me.cmsCombos.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCountry As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCounty As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboParish As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboPlace As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboRole As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboState As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboTownship As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Page As System.Windows.Forms.Label
    Friend WithEvents txtAKA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDescription As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtIndustry As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRange As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSection As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSize As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTownshipNo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCost As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStreetNumber As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboStreetName As Janus.Windows.EditControls.UIComboBox
#End Region
End Class
