Partial Public Class frmMapDetail
    '=============================================================
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboRole As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboPlace As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cboState As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboParish As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboTownship As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCounty As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCountry As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtStreetNumber As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Page As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txttownship As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtsection As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtrange As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtlat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtlong As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtacres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtMap As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboStreetName As Janus.Windows.EditControls.UIComboBox
    '=============================================================
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMapDetail))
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
        Me.Page = New System.Windows.Forms.Label
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txttownship = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtsection = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtrange = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtMap = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtlat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtlong = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtacres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboStreetName = New Janus.Windows.EditControls.UIComboBox
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 200)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 20)
        Me.Label18.TabIndex = 390
        Me.Label18.Text = "Role"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboRole
        '
        Me.cboRole.ContextMenuStrip = Me.cmsCombos
        Me.cboRole.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRole.Location = New System.Drawing.Point(64, 200)
        Me.cboRole.Name = "cboRole"
        Me.cboRole.Size = New System.Drawing.Size(240, 22)
        Me.cboRole.TabIndex = 19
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
        Me.cboPlace.Location = New System.Drawing.Point(64, 136)
        Me.cboPlace.Name = "cboPlace"
        Me.cboPlace.Size = New System.Drawing.Size(456, 22)
        Me.cboPlace.TabIndex = 12
        Me.cboPlace.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 32)
        Me.Label15.TabIndex = 387
        Me.Label15.Text = "Place Name"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboState
        '
        Me.cboState.ContextMenuStrip = Me.cmsCombos
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState.Location = New System.Drawing.Point(328, 104)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(192, 22)
        Me.cboState.TabIndex = 10
        Me.cboState.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(256, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 32)
        Me.Label13.TabIndex = 386
        Me.Label13.Text = "State/ Province"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboParish
        '
        Me.cboParish.ContextMenuStrip = Me.cmsCombos
        Me.cboParish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParish.Location = New System.Drawing.Point(584, 72)
        Me.cboParish.Name = "cboParish"
        Me.cboParish.Size = New System.Drawing.Size(168, 22)
        Me.cboParish.TabIndex = 8
        Me.cboParish.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(528, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 20)
        Me.Label11.TabIndex = 385
        Me.Label11.Text = "Parish"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCity
        '
        Me.cboCity.ContextMenuStrip = Me.cmsCombos
        Me.cboCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCity.Location = New System.Drawing.Point(64, 72)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(192, 22)
        Me.cboCity.TabIndex = 6
        Me.cboCity.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboTownship
        '
        Me.cboTownship.ContextMenuStrip = Me.cmsCombos
        Me.cboTownship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTownship.Location = New System.Drawing.Point(328, 72)
        Me.cboTownship.Name = "cboTownship"
        Me.cboTownship.Size = New System.Drawing.Size(192, 22)
        Me.cboTownship.TabIndex = 7
        Me.cboTownship.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboCounty
        '
        Me.cboCounty.ContextMenuStrip = Me.cmsCombos
        Me.cboCounty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty.Location = New System.Drawing.Point(64, 104)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(192, 22)
        Me.cboCounty.TabIndex = 9
        Me.cboCounty.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboCountry
        '
        Me.cboCountry.ContextMenuStrip = Me.cmsCombos
        Me.cboCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry.Location = New System.Drawing.Point(584, 104)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(168, 22)
        Me.cboCountry.TabIndex = 11
        Me.cboCountry.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(24, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 20)
        Me.Label9.TabIndex = 384
        Me.Label9.Text = "City"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(256, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 20)
        Me.Label10.TabIndex = 383
        Me.Label10.Text = "Township"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 20)
        Me.Label12.TabIndex = 382
        Me.Label12.Text = "County"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(522, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 20)
        Me.Label14.TabIndex = 381
        Me.Label14.Text = "Country"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStreetNumber
        '
        Me.txtStreetNumber.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStreetNumber.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStreetNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreetNumber.Location = New System.Drawing.Point(64, 40)
        Me.txtStreetNumber.Name = "txtStreetNumber"
        Me.txtStreetNumber.Size = New System.Drawing.Size(48, 22)
        Me.txtStreetNumber.TabIndex = 3
        Me.txtStreetNumber.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtStreetNumber.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(0, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 20)
        Me.Label26.TabIndex = 380
        Me.Label26.Text = "Street #"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(128, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 379
        Me.Label5.Text = "Street"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Page
        '
        Me.Page.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page.Location = New System.Drawing.Point(525, 136)
        Me.Page.Name = "Page"
        Me.Page.Size = New System.Drawing.Size(56, 16)
        Me.Page.TabIndex = 376
        Me.Page.Text = "Page(s)"
        Me.Page.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(64, 232)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(588, 80)
        Me.txtRemarks.TabIndex = 20
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 232)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 374
        Me.Label2.Text = "Remarks"
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(472, 8)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(280, 22)
        Me.cboGiven.TabIndex = 2
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(184, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(192, 22)
        Me.cboSurname.TabIndex = 1
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(382, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 16)
        Me.Label7.TabIndex = 372
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(115, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 371
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(584, 136)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(168, 22)
        Me.txtPage.TabIndex = 13
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtPage.WordWrap = False
        '
        'txttownship
        '
        Me.txttownship.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txttownship.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txttownship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttownship.Location = New System.Drawing.Point(200, 168)
        Me.txttownship.Name = "txttownship"
        Me.txttownship.Size = New System.Drawing.Size(48, 22)
        Me.txttownship.TabIndex = 15
        Me.txttownship.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txttownship.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(112, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 395
        Me.Label1.Text = "Township #"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtsection
        '
        Me.txtsection.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtsection.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtsection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsection.Location = New System.Drawing.Point(320, 168)
        Me.txtsection.Name = "txtsection"
        Me.txtsection.Size = New System.Drawing.Size(64, 22)
        Me.txtsection.TabIndex = 16
        Me.txtsection.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtsection.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(248, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.TabIndex = 397
        Me.Label3.Text = "Section #"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtrange
        '
        Me.txtrange.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtrange.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtrange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrange.Location = New System.Drawing.Point(64, 168)
        Me.txtrange.Name = "txtrange"
        Me.txtrange.Size = New System.Drawing.Size(48, 22)
        Me.txtrange.TabIndex = 14
        Me.txtrange.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtrange.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(-21, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 399
        Me.Label4.Text = "Range #"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMap
        '
        Me.txtMap.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMap.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMap.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMap.Location = New System.Drawing.Point(64, 8)
        Me.txtMap.Name = "txtMap"
        Me.txtMap.Size = New System.Drawing.Size(48, 22)
        Me.txtMap.TabIndex = 0
        Me.txtMap.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMap.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 20)
        Me.Label8.TabIndex = 401
        Me.Label8.Text = "Map #"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtlat
        '
        Me.txtlat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtlat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtlat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlat.Location = New System.Drawing.Point(448, 168)
        Me.txtlat.Name = "txtlat"
        Me.txtlat.Size = New System.Drawing.Size(112, 22)
        Me.txtlat.TabIndex = 17
        Me.txtlat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtlat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(384, 168)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 20)
        Me.Label16.TabIndex = 403
        Me.Label16.Text = "Latitude"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtlong
        '
        Me.txtlong.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtlong.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtlong.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlong.Location = New System.Drawing.Point(638, 168)
        Me.txtlong.Name = "txtlong"
        Me.txtlong.Size = New System.Drawing.Size(114, 22)
        Me.txtlong.TabIndex = 18
        Me.txtlong.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtlong.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(566, 168)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(69, 20)
        Me.Label17.TabIndex = 405
        Me.Label17.Text = "Longitude"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtacres
        '
        Me.txtacres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtacres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtacres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtacres.Location = New System.Drawing.Point(528, 40)
        Me.txtacres.Name = "txtacres"
        Me.txtacres.Size = New System.Drawing.Size(80, 22)
        Me.txtacres.TabIndex = 5
        Me.txtacres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtacres.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(475, 40)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 20)
        Me.Label19.TabIndex = 407
        Me.Label19.Text = "Acres"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStreetName
        '
        Me.cboStreetName.ContextMenuStrip = Me.cmsCombos
        Me.cboStreetName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStreetName.Location = New System.Drawing.Point(184, 40)
        Me.cboStreetName.Name = "cboStreetName"
        Me.cboStreetName.Size = New System.Drawing.Size(288, 22)
        Me.cboStreetName.TabIndex = 4
        Me.cboStreetName.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnCancel
        '
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(667, 284)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 409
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
        'btnExit
        '
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(667, 241)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 408
        Me.btnExit.Text = "Ok"
        '
        'frmMapDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(760, 318)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.cboStreetName)
        Me.Controls.Add(Me.txtacres)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtlong)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtlat)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtMap)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtrange)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtsection)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txttownship)
        Me.Controls.Add(Me.Label1)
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
        Me.Controls.Add(Me.Page)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtPage)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = MODULE_NAME
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Map Details"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
