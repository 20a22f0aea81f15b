<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRepository
  Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
  'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label26 As System.Windows.Forms.Label
	Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents txtAddress As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents txtRepository As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents txtCity As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents txtState As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents txtCountry As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents txtPostal As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents txtURL As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents txtAddress2 As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents txtEMailAddr As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents txtPhone As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents txtPhone2 As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
	Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
	Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
	Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
	Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
	Public WithEvents viewDigitalFiles As Clooz.DigitalFilesView
  Friend WithEvents btnView As Janus.Windows.EditControls.UIButton
  Friend WithEvents FilesImageList As System.Windows.Forms.ImageList
  Friend WithEvents btnDelete As Janus.Windows.EditControls.UIButton
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRepository))
    Me.Label13 = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.Label14 = New System.Windows.Forms.Label
    Me.txtAddress = New Janus.Windows.GridEX.EditControls.EditBox
    Me.Label26 = New System.Windows.Forms.Label
    Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtRepository = New Janus.Windows.GridEX.EditControls.EditBox
    Me.Label3 = New System.Windows.Forms.Label
    Me.txtCity = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtState = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtCountry = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtPostal = New Janus.Windows.GridEX.EditControls.EditBox
    Me.Label4 = New System.Windows.Forms.Label
    Me.txtURL = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtAddress2 = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtEMailAddr = New Janus.Windows.GridEX.EditControls.EditBox
    Me.Label5 = New System.Windows.Forms.Label
    Me.txtPhone = New Janus.Windows.GridEX.EditControls.EditBox
    Me.Label6 = New System.Windows.Forms.Label
    Me.txtPhone2 = New Janus.Windows.GridEX.EditControls.EditBox
    Me.Label7 = New System.Windows.Forms.Label
    Me.btnDelete = New Janus.Windows.EditControls.UIButton
    Me.btnExit = New Janus.Windows.EditControls.UIButton
    Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
    Me.btnCancel = New Janus.Windows.EditControls.UIButton
    Me.Label1 = New System.Windows.Forms.Label
    Me.UiTab1 = New Janus.Windows.UI.Tab.UITab
    Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
    Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
    Me.viewDigitalFiles = New Clooz.DigitalFilesView
    Me.btnView = New Janus.Windows.EditControls.UIButton
    Me.FilesImageList = New System.Windows.Forms.ImageList(Me.components)
    CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.UiTab1.SuspendLayout()
    Me.UiTabPage1.SuspendLayout()
    Me.UiTabPage2.SuspendLayout()
    Me.SuspendLayout()
    '
    'Label13
    '
    Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label13.Location = New System.Drawing.Point(399, 104)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(107, 32)
    Me.Label13.TabIndex = 441
    Me.Label13.Text = "State/ Province"
    Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label9
    '
    Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.Location = New System.Drawing.Point(48, 112)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(81, 20)
    Me.Label9.TabIndex = 439
    Me.Label9.Text = "City"
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label14
    '
    Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label14.Location = New System.Drawing.Point(24, 144)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(105, 20)
    Me.Label14.TabIndex = 436
    Me.Label14.Text = "Country"
    Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'txtAddress
    '
    Me.txtAddress.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtAddress.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtAddress.Location = New System.Drawing.Point(148, 48)
    Me.txtAddress.Name = "txtAddress"
    Me.txtAddress.Size = New System.Drawing.Size(593, 22)
    Me.txtAddress.TabIndex = 1
    Me.txtAddress.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.txtAddress.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label26
    '
    Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label26.Location = New System.Drawing.Point(24, 48)
    Me.Label26.Name = "Label26"
    Me.Label26.Size = New System.Drawing.Size(105, 20)
    Me.Label26.TabIndex = 435
    Me.Label26.Text = "Address"
    Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtRemarks
    '
    Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtRemarks.Dock = System.Windows.Forms.DockStyle.Fill
    Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtRemarks.Location = New System.Drawing.Point(0, 0)
    Me.txtRemarks.Multiline = True
    Me.txtRemarks.Name = "txtRemarks"
    Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtRemarks.Size = New System.Drawing.Size(726, 132)
    Me.txtRemarks.TabIndex = 12
    Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtRepository
    '
    Me.txtRepository.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtRepository.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtRepository.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtRepository.Location = New System.Drawing.Point(148, 16)
    Me.txtRepository.Name = "txtRepository"
    Me.txtRepository.Size = New System.Drawing.Size(593, 22)
    Me.txtRepository.TabIndex = 0
    Me.txtRepository.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.txtRepository.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(8, 8)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(121, 32)
    Me.Label3.TabIndex = 446
    Me.Label3.Text = "Repository Name"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtCity
    '
    Me.txtCity.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtCity.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtCity.Location = New System.Drawing.Point(148, 112)
    Me.txtCity.Name = "txtCity"
    Me.txtCity.Size = New System.Drawing.Size(233, 22)
    Me.txtCity.TabIndex = 3
    Me.txtCity.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.txtCity.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtState
    '
    Me.txtState.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtState.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtState.Location = New System.Drawing.Point(511, 112)
    Me.txtState.Name = "txtState"
    Me.txtState.Size = New System.Drawing.Size(138, 22)
    Me.txtState.TabIndex = 4
    Me.txtState.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.txtState.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtCountry
    '
    Me.txtCountry.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtCountry.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtCountry.Location = New System.Drawing.Point(148, 144)
    Me.txtCountry.Name = "txtCountry"
    Me.txtCountry.Size = New System.Drawing.Size(233, 22)
    Me.txtCountry.TabIndex = 5
    Me.txtCountry.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.txtCountry.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtPostal
    '
    Me.txtPostal.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtPostal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtPostal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPostal.Location = New System.Drawing.Point(511, 144)
    Me.txtPostal.Name = "txtPostal"
    Me.txtPostal.Size = New System.Drawing.Size(138, 22)
    Me.txtPostal.TabIndex = 6
    Me.txtPostal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.txtPostal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label4
    '
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(396, 136)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(109, 32)
    Me.Label4.TabIndex = 450
    Me.Label4.Text = "Postal Code"
    Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtURL
    '
    Me.txtURL.AllowDrop = True
    Me.txtURL.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtURL.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtURL.Location = New System.Drawing.Point(148, 176)
    Me.txtURL.Name = "txtURL"
    Me.txtURL.Size = New System.Drawing.Size(501, 22)
    Me.txtURL.TabIndex = 7
    Me.txtURL.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.txtURL.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtAddress2
    '
    Me.txtAddress2.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtAddress2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtAddress2.Location = New System.Drawing.Point(148, 80)
    Me.txtAddress2.Name = "txtAddress2"
    Me.txtAddress2.Size = New System.Drawing.Size(593, 22)
    Me.txtAddress2.TabIndex = 2
    Me.txtAddress2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.txtAddress2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtEMailAddr
    '
    Me.txtEMailAddr.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtEMailAddr.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtEMailAddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtEMailAddr.Location = New System.Drawing.Point(148, 208)
    Me.txtEMailAddr.Name = "txtEMailAddr"
    Me.txtEMailAddr.Size = New System.Drawing.Size(593, 22)
    Me.txtEMailAddr.TabIndex = 9
    Me.txtEMailAddr.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.txtEMailAddr.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(24, 208)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(105, 20)
    Me.Label5.TabIndex = 456
    Me.Label5.Text = "E-mail"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtPhone
    '
    Me.txtPhone.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtPhone.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPhone.Location = New System.Drawing.Point(148, 240)
    Me.txtPhone.Name = "txtPhone"
    Me.txtPhone.Size = New System.Drawing.Size(248, 22)
    Me.txtPhone.TabIndex = 10
    Me.txtPhone.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.txtPhone.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(24, 240)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(105, 20)
    Me.Label6.TabIndex = 458
    Me.Label6.Text = "Phone 1"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtPhone2
    '
    Me.txtPhone2.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtPhone2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtPhone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPhone2.Location = New System.Drawing.Point(493, 240)
    Me.txtPhone2.Name = "txtPhone2"
    Me.txtPhone2.Size = New System.Drawing.Size(248, 22)
    Me.txtPhone2.TabIndex = 11
    Me.txtPhone2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.txtPhone2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label7
    '
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.Location = New System.Drawing.Point(415, 240)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(72, 20)
    Me.Label7.TabIndex = 460
    Me.Label7.Text = "Phone 2"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'btnDelete
    '
    Me.btnDelete.ImageIndex = 1
    Me.btnDelete.ImageSize = New System.Drawing.Size(32, 32)
    Me.btnDelete.Location = New System.Drawing.Point(326, 440)
    Me.btnDelete.Name = "btnDelete"
    Me.btnDelete.Size = New System.Drawing.Size(106, 28)
    Me.btnDelete.TabIndex = 13
    Me.btnDelete.Text = "Delete Repository"
    '
    'btnExit
    '
    Me.btnExit.HotImageIndex = 3
    Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
    Me.btnExit.ImageIndex = 2
    Me.btnExit.ImageList = Me.ImageList2
    Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
    Me.btnExit.Location = New System.Drawing.Point(568, 440)
    Me.btnExit.Name = "btnExit"
    Me.btnExit.Size = New System.Drawing.Size(81, 28)
    Me.btnExit.TabIndex = 14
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
    Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
    Me.btnCancel.ImageIndex = 0
    Me.btnCancel.ImageList = Me.ImageList2
    Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
    Me.btnCancel.Location = New System.Drawing.Point(659, 440)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(81, 28)
    Me.btnCancel.TabIndex = 15
    Me.btnCancel.Text = "Cancel"
    '
    'Label1
    '
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(24, 176)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(105, 20)
    Me.Label1.TabIndex = 463
    Me.Label1.Text = "Website -  URL"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'UiTab1
    '
    Me.UiTab1.Controls.Add(Me.UiTabPage1)
    Me.UiTab1.Controls.Add(Me.UiTabPage2)
    Me.UiTab1.Location = New System.Drawing.Point(13, 268)
    Me.UiTab1.Name = "UiTab1"
    Me.UiTab1.Size = New System.Drawing.Size(728, 154)
    Me.UiTab1.TabIndex = 12
    Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2})
    Me.UiTab1.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2003
    '
    'UiTabPage1
    '
    Me.UiTabPage1.Controls.Add(Me.txtRemarks)
    Me.UiTabPage1.Key = "tabRemarks"
    Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
    Me.UiTabPage1.Name = "UiTabPage1"
    Me.UiTabPage1.Size = New System.Drawing.Size(726, 132)
    Me.UiTabPage1.TabIndex = 0
    Me.UiTabPage1.Text = "Remarks"
    '
    'UiTabPage2
    '
    Me.UiTabPage2.Controls.Add(Me.viewDigitalFiles)
    Me.UiTabPage2.Key = "tabFileLinks"
    Me.UiTabPage2.Location = New System.Drawing.Point(1, 21)
    Me.UiTabPage2.Name = "UiTabPage2"
    Me.UiTabPage2.Size = New System.Drawing.Size(726, 132)
    Me.UiTabPage2.TabIndex = 1
    Me.UiTabPage2.Text = "File Links"
    '
    'viewDigitalFiles
    '
    Me.viewDigitalFiles.AllowDrop = True
    Me.viewDigitalFiles.Dock = System.Windows.Forms.DockStyle.Fill
    Me.viewDigitalFiles.Location = New System.Drawing.Point(0, 0)
    Me.viewDigitalFiles.Name = "viewDigitalFiles"
    Me.viewDigitalFiles.Size = New System.Drawing.Size(726, 132)
    Me.viewDigitalFiles.TabIndex = 0
    Me.viewDigitalFiles.ValueChange = False
    '
    'btnView
    '
    Me.btnView.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
    Me.btnView.ImageIndex = 1
    Me.btnView.ImageList = Me.FilesImageList
    Me.btnView.Location = New System.Drawing.Point(659, 174)
    Me.btnView.Name = "btnView"
    Me.btnView.Size = New System.Drawing.Size(81, 26)
    Me.btnView.TabIndex = 8
    Me.btnView.Text = "View"
    '
    'FilesImageList
    '
    Me.FilesImageList.ImageStream = CType(resources.GetObject("FilesImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.FilesImageList.TransparentColor = System.Drawing.Color.Transparent
    Me.FilesImageList.Images.SetKeyName(0, "add.png")
    Me.FilesImageList.Images.SetKeyName(1, "Computer 2.png")
    Me.FilesImageList.Images.SetKeyName(2, "edit16.png")
    Me.FilesImageList.Images.SetKeyName(3, "minus16.png")
    '
    'frmRepository
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(759, 485)
    Me.Controls.Add(Me.btnView)
    Me.Controls.Add(Me.UiTab1)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.txtPhone2)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.txtPhone)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.txtEMailAddr)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.txtAddress2)
    Me.Controls.Add(Me.txtURL)
    Me.Controls.Add(Me.txtPostal)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.txtCountry)
    Me.Controls.Add(Me.txtState)
    Me.Controls.Add(Me.txtCity)
    Me.Controls.Add(Me.txtRepository)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label13)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.Label14)
    Me.Controls.Add(Me.txtAddress)
    Me.Controls.Add(Me.Label26)
    Me.Controls.Add(Me.btnDelete)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.Name = "frmRepository"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Repository"
    CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.UiTab1.ResumeLayout(False)
    Me.UiTabPage1.ResumeLayout(False)
    Me.UiTabPage2.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
#End Region
End Class
