<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirectoryDetailReligious
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Page As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboPlace As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cboParish As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboState As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBirthYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtPostalCode As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStreetNumber As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboStreetName As Janus.Windows.EditControls.UIComboBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDirectoryDetailReligious))
		Me.btnCancel = New Janus.Windows.EditControls.UIButton()
		Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
		Me.txtPostalCode = New Janus.Windows.GridEX.EditControls.EditBox()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.txtStreetNumber = New Janus.Windows.GridEX.EditControls.EditBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Page = New System.Windows.Forms.Label()
		Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
		Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
		Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
		Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
		Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.btnExit = New Janus.Windows.EditControls.UIButton()
		Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
		Me.cboPlace = New Janus.Windows.EditControls.UIComboBox()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.cboParish = New Janus.Windows.EditControls.UIComboBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.cboCity = New Janus.Windows.EditControls.UIComboBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.cboState = New Janus.Windows.EditControls.UIComboBox()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.txtPhone = New Janus.Windows.GridEX.EditControls.EditBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.txtBirthYear = New Janus.Windows.GridEX.EditControls.EditBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.cboStreetName = New Janus.Windows.EditControls.UIComboBox()
		Me.cmsCombos.SuspendLayout()
		Me.SuspendLayout()
		'
		'btnCancel
		'
		Me.btnCancel.HotImageIndex = 1
		Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
		Me.btnCancel.ImageIndex = 0
		Me.btnCancel.ImageList = Me.ImageList2
		Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
		Me.btnCancel.Location = New System.Drawing.Point(551, 252)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(81, 28)
		Me.btnCancel.TabIndex = 14
		Me.btnCancel.Text = "Cancel"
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
		'txtPostalCode
		'
		Me.txtPostalCode.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtPostalCode.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtPostalCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPostalCode.Location = New System.Drawing.Point(552, 72)
		Me.txtPostalCode.Name = "txtPostalCode"
		Me.txtPostalCode.Size = New System.Drawing.Size(80, 22)
		Me.txtPostalCode.TabIndex = 7
		Me.txtPostalCode.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
		Me.txtPostalCode.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		Me.txtPostalCode.WordWrap = False
		'
		'Label11
		'
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.Location = New System.Drawing.Point(504, 64)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(48, 32)
		Me.Label11.TabIndex = 92
		Me.Label11.Text = "Postal Code"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label10
		'
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.Location = New System.Drawing.Point(136, 40)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(48, 16)
		Me.Label10.TabIndex = 91
		Me.Label10.Text = "Street"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtStreetNumber
		'
		Me.txtStreetNumber.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtStreetNumber.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtStreetNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtStreetNumber.Location = New System.Drawing.Point(72, 40)
		Me.txtStreetNumber.Name = "txtStreetNumber"
		Me.txtStreetNumber.Size = New System.Drawing.Size(56, 22)
		Me.txtStreetNumber.TabIndex = 3
		Me.txtStreetNumber.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
		Me.txtStreetNumber.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		Me.txtStreetNumber.WordWrap = False
		'
		'Label9
		'
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.Location = New System.Drawing.Point(8, 40)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(56, 16)
		Me.Label9.TabIndex = 90
		Me.Label9.Text = "Street #"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Page
		'
		Me.Page.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Page.Location = New System.Drawing.Point(8, 10)
		Me.Page.Name = "Page"
		Me.Page.Size = New System.Drawing.Size(56, 16)
		Me.Page.TabIndex = 86
		Me.Page.Text = "Page"
		Me.Page.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtRemarks
		'
		Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRemarks.Location = New System.Drawing.Point(72, 168)
		Me.txtRemarks.Multiline = True
		Me.txtRemarks.Name = "txtRemarks"
		Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtRemarks.Size = New System.Drawing.Size(468, 112)
		Me.txtRemarks.TabIndex = 12
		Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
		Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label2
		'
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(0, 168)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(64, 16)
		Me.Label2.TabIndex = 84
		Me.Label2.Text = "Remarks"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cboGiven
		'
		Me.cboGiven.ContextMenuStrip = Me.cmsCombos
		Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboGiven.Location = New System.Drawing.Point(464, 8)
		Me.cboGiven.Name = "cboGiven"
		Me.cboGiven.Size = New System.Drawing.Size(168, 22)
		Me.cboGiven.TabIndex = 2
		Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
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
		'cboSurname
		'
		Me.cboSurname.ContextMenuStrip = Me.cmsCombos
		Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSurname.Location = New System.Drawing.Point(200, 8)
		Me.cboSurname.Name = "cboSurname"
		Me.cboSurname.Size = New System.Drawing.Size(168, 22)
		Me.cboSurname.TabIndex = 1
		Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'Label7
		'
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.Location = New System.Drawing.Point(370, 10)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(92, 16)
		Me.Label7.TabIndex = 82
		Me.Label7.Text = "Given Name"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label6
		'
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(133, 10)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(64, 16)
		Me.Label6.TabIndex = 81
		Me.Label6.Text = "Surname"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'btnExit
		'
		Me.btnExit.HotImageIndex = 3
		Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
		Me.btnExit.ImageIndex = 2
		Me.btnExit.ImageList = Me.ImageList2
		Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
		Me.btnExit.Location = New System.Drawing.Point(551, 212)
		Me.btnExit.Name = "btnExit"
		Me.btnExit.Size = New System.Drawing.Size(81, 28)
		Me.btnExit.TabIndex = 13
		Me.btnExit.Text = "Ok"
		'
		'txtPage
		'
		Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPage.Location = New System.Drawing.Point(72, 8)
		Me.txtPage.Name = "txtPage"
		Me.txtPage.Size = New System.Drawing.Size(56, 22)
		Me.txtPage.TabIndex = 0
		Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
		Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		Me.txtPage.WordWrap = False
		'
		'cboPlace
		'
		Me.cboPlace.ContextMenuStrip = Me.cmsCombos
		Me.cboPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboPlace.Location = New System.Drawing.Point(328, 104)
		Me.cboPlace.Name = "cboPlace"
		Me.cboPlace.Size = New System.Drawing.Size(304, 22)
		Me.cboPlace.TabIndex = 9
		Me.cboPlace.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'Label15
		'
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.Location = New System.Drawing.Point(272, 96)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(48, 32)
		Me.Label15.TabIndex = 393
		Me.Label15.Text = "Place Name"
		Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cboParish
		'
		Me.cboParish.ContextMenuStrip = Me.cmsCombos
		Me.cboParish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboParish.Location = New System.Drawing.Point(328, 72)
		Me.cboParish.Name = "cboParish"
		Me.cboParish.Size = New System.Drawing.Size(168, 22)
		Me.cboParish.TabIndex = 6
		Me.cboParish.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(272, 72)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(48, 20)
		Me.Label1.TabIndex = 392
		Me.Label1.Text = "Parish"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cboCity
		'
		Me.cboCity.ContextMenuStrip = Me.cmsCombos
		Me.cboCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboCity.Location = New System.Drawing.Point(72, 72)
		Me.cboCity.Name = "cboCity"
		Me.cboCity.Size = New System.Drawing.Size(192, 22)
		Me.cboCity.TabIndex = 5
		Me.cboCity.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'Label3
		'
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(8, 72)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(32, 20)
		Me.Label3.TabIndex = 391
		Me.Label3.Text = "City"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cboState
		'
		Me.cboState.ContextMenuStrip = Me.cmsCombos
		Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboState.Location = New System.Drawing.Point(72, 104)
		Me.cboState.Name = "cboState"
		Me.cboState.Size = New System.Drawing.Size(192, 22)
		Me.cboState.TabIndex = 8
		Me.cboState.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'Label13
		'
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.Location = New System.Drawing.Point(8, 96)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(64, 32)
		Me.Label13.TabIndex = 395
		Me.Label13.Text = "State/ Province"
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtPhone
		'
		Me.txtPhone.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtPhone.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPhone.Location = New System.Drawing.Point(72, 136)
		Me.txtPhone.Name = "txtPhone"
		Me.txtPhone.Size = New System.Drawing.Size(192, 22)
		Me.txtPhone.TabIndex = 10
		Me.txtPhone.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
		Me.txtPhone.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		Me.txtPhone.WordWrap = False
		'
		'Label4
		'
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(8, 128)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(56, 32)
		Me.Label4.TabIndex = 397
		Me.Label4.Text = "Phone Number"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtBirthYear
		'
		Me.txtBirthYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtBirthYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtBirthYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBirthYear.Location = New System.Drawing.Point(328, 136)
		Me.txtBirthYear.Name = "txtBirthYear"
		Me.txtBirthYear.Size = New System.Drawing.Size(72, 22)
		Me.txtBirthYear.TabIndex = 11
		Me.txtBirthYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
		Me.txtBirthYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		Me.txtBirthYear.WordWrap = False
		'
		'Label5
		'
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(272, 128)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(48, 32)
		Me.Label5.TabIndex = 399
		Me.Label5.Text = "Birth Year"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cboStreetName
		'
		Me.cboStreetName.ContextMenuStrip = Me.cmsCombos
		Me.cboStreetName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboStreetName.Location = New System.Drawing.Point(200, 40)
		Me.cboStreetName.Name = "cboStreetName"
		Me.cboStreetName.Size = New System.Drawing.Size(432, 22)
		Me.cboStreetName.TabIndex = 4
		Me.cboStreetName.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
		'
		'frmDirectoryDetailReligious
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(640, 286)
		Me.Controls.Add(Me.cboStreetName)
		Me.Controls.Add(Me.txtBirthYear)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.txtPhone)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.cboState)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.cboPlace)
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.cboParish)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.cboCity)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.txtPostalCode)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.txtStreetNumber)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Page)
		Me.Controls.Add(Me.txtRemarks)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.cboGiven)
		Me.Controls.Add(Me.cboSurname)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.btnExit)
		Me.Controls.Add(Me.txtPage)
		Me.Controls.Add(Me.btnCancel)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Name = "frmDirectoryDetailReligious"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Directory Detail Religious"
		Me.cmsCombos.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
End Class
