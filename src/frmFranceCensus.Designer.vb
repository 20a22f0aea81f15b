<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFranceCensus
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPersonalFileID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboCounty As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCountry As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboDistrict As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSource As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents btnSource As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiUnlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents uitabFileDesc As Janus.Windows.UI.Tab.UITab
    Friend WithEvents uitabFile As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents uitabDesc As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents DigitalFilesView As DigitalFilesView
    Friend WithEvents txtDescription As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents grdLink As Janus.Windows.GridEX.GridEX
    Friend WithEvents ContextMenuGrdLink As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemLink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemUnlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents radioPeople As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radioBusiness As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents btnLink As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnNew As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnReport As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnDelete As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblUpdated As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPersonalFileID = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiUnlink = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboCounty = New Janus.Windows.EditControls.UIComboBox
        Me.cboCountry = New Janus.Windows.EditControls.UIComboBox
        Me.cboDistrict = New Janus.Windows.EditControls.UIComboBox
        Me.cboCity = New Janus.Windows.EditControls.UIComboBox
        Me.cboSource = New Janus.Windows.EditControls.UIComboBox
        Me.btnSource = New Janus.Windows.EditControls.UIButton
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.uitabFileDesc = New Janus.Windows.UI.Tab.UITab
        Me.uitabFile = New Janus.Windows.UI.Tab.UITabPage
        Me.uitabDesc = New Janus.Windows.UI.Tab.UITabPage
        Me.DigitalFilesView = New DigitalFilesView
        Me.txtDescription = New Janus.Windows.GridEX.EditControls.EditBox
        Me.grdLink = New Janus.Windows.GridEX.GridEX
        Me.ContextMenuGrdLink = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemLink = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItemNew = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItemUnlink = New System.Windows.Forms.ToolStripMenuItem
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.radioPeople = New Janus.Windows.EditControls.UIRadioButton
        Me.radioBusiness = New Janus.Windows.EditControls.UIRadioButton
        Me.btnLink = New Janus.Windows.EditControls.UIButton
        Me.btnNew = New Janus.Windows.EditControls.UIButton
        Me.btnReport = New Janus.Windows.EditControls.UIButton
        Me.btnDelete = New Janus.Windows.EditControls.UIButton
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.lblUpdated = New System.Windows.Forms.Label
        Me.cmsCombos.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uitabFileDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitabFileDesc.SuspendLayout()
        Me.uitabFile.SuspendLayout()
        Me.uitabDesc.SuspendLayout()
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrdLink.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 20)
        Me.Label1.Text = "Personal File #"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 20)
        Me.Label5.Text = "Département / County"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(383, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 20)
        Me.Label4.Text = "Country"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(3, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(148, 20)
        Me.Label9.Text = "Arrondissement / District"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(383, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(140, 20)
        Me.Label13.Text = "Commune / City"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 20)
        Me.Label2.Text = "Source Title"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPersonalFileID
        '
        Me.txtPersonalFileID.Location = New System.Drawing.Point(157, 8)
        Me.txtPersonalFileID.Name = "txtPersonalFileID"
        Me.txtPersonalFileID.Size = New System.Drawing.Size(216, 20)
        Me.txtPersonalFileID.TabIndex = 0
        '
        'cmsCombos
        '
        Me.cmsCombos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiPaste, Me.ToolStripMenuItem1, Me.tsmiUnlink, Me.tsmiListEditor})
        Me.cmsCombos.Name = "cmsCombos"
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.Size = New System.Drawing.Size(152, 22)
        Me.tsmiCopy.Text = "Copy"
        Me.tsmiPaste.Name = "tsmiPaste"
        Me.tsmiPaste.Size = New System.Drawing.Size(152, 22)
        Me.tsmiPaste.Text = "Paste"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.tsmiUnlink.Name = "tsmiUnlink"
        Me.tsmiUnlink.Size = New System.Drawing.Size(152, 22)
        Me.tsmiUnlink.Text = "Clear Selection"
        Me.tsmiListEditor.Name = "tsmiListEditor"
        Me.tsmiListEditor.Size = New System.Drawing.Size(152, 22)
        Me.tsmiListEditor.Text = "List Editor"
        '
        'cboCounty
        '
        Me.cboCounty.ContextMenuStrip = Me.cmsCombos
        Me.cboCounty.Location = New System.Drawing.Point(157, 37)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(216, 20)
        Me.cboCounty.TabIndex = 1
        '
        'cboCountry
        '
        Me.cboCountry.ContextMenuStrip = Me.cmsCombos
        Me.cboCountry.Location = New System.Drawing.Point(529, 37)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(238, 20)
        Me.cboCountry.TabIndex = 2
        '
        'cboDistrict
        '
        Me.cboDistrict.ContextMenuStrip = Me.cmsCombos
        Me.cboDistrict.Location = New System.Drawing.Point(157, 66)
        Me.cboDistrict.Name = "cboDistrict"
        Me.cboDistrict.Size = New System.Drawing.Size(216, 20)
        Me.cboDistrict.TabIndex = 3
        '
        'cboCity
        '
        Me.cboCity.ContextMenuStrip = Me.cmsCombos
        Me.cboCity.Location = New System.Drawing.Point(529, 66)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(238, 20)
        Me.cboCity.TabIndex = 4
        '
        'cboSource
        '
        Me.cboSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSource.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboSource.ContextMenuStrip = Me.cmsCombos
        Me.cboSource.Location = New System.Drawing.Point(157, 95)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(517, 20)
        Me.cboSource.TabIndex = 5
        '
        'btnSource
        '
        Me.btnSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSource.Location = New System.Drawing.Point(680, 94)
        Me.btnSource.Name = "btnSource"
        Me.btnSource.Size = New System.Drawing.Size(87, 23)
        Me.btnSource.TabIndex = 6
        Me.btnSource.Text = "New Source"
        '
        'picImage
        '
        Me.picImage.Location = New System.Drawing.Point(7, 126)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(100, 100)
        Me.picImage.TabStop = False
        '
        'uitabFileDesc
        '
        Me.uitabFileDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uitabFileDesc.Controls.Add(Me.uitabFile)
        Me.uitabFileDesc.Controls.Add(Me.uitabDesc)
        Me.uitabFileDesc.Location = New System.Drawing.Point(120, 124)
        Me.uitabFileDesc.Name = "uitabFileDesc"
        Me.uitabFileDesc.Size = New System.Drawing.Size(652, 147)
        Me.uitabFileDesc.TabIndex = 7
        Me.uitabFileDesc.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.uitabFile, Me.uitabDesc})
        '
        'uitabFile
        '
        Me.uitabFile.Controls.Add(Me.DigitalFilesView)
        Me.uitabFile.Name = "uitabFile"
        Me.uitabFile.Size = New System.Drawing.Size(650, 125)
        Me.uitabFile.Text = "Files/URL"
        '
        'DigitalFilesView
        '
        Me.DigitalFilesView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DigitalFilesView.Name = "DigitalFilesView"
        Me.DigitalFilesView.ValueChange = False
        '
        'uitabDesc
        '
        Me.uitabDesc.Controls.Add(Me.txtDescription)
        Me.uitabDesc.Name = "uitabDesc"
        Me.uitabDesc.Size = New System.Drawing.Size(650, 125)
        Me.uitabDesc.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        '
        'grdLink
        '
        Me.grdLink.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLink.ContextMenuStrip = Me.ContextMenuGrdLink
        Me.grdLink.Location = New System.Drawing.Point(7, 278)
        Me.grdLink.Name = "grdLink"
        Me.grdLink.Size = New System.Drawing.Size(768, 176)
        Me.grdLink.TabIndex = 8
        '
        'ContextMenuGrdLink
        '
        Me.ContextMenuGrdLink.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemLink, Me.ToolStripMenuItem3, Me.ToolStripMenuItemNew, Me.ToolStripMenuItemEdit, Me.ToolStripMenuItem6, Me.ToolStripMenuItemUnlink})
        Me.ContextMenuGrdLink.Name = "ContextMenuGrdLink"
        Me.ToolStripMenuItemLink.Name = "ToolStripMenuItemLink"
        Me.ToolStripMenuItemLink.Text = "Link existing people/businesses to document"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItemNew.Name = "ToolStripMenuItemNew"
        Me.ToolStripMenuItemNew.Text = "Enter details for new person or business"
        Me.ToolStripMenuItemEdit.Name = "ToolStripMenuItemEdit"
        Me.ToolStripMenuItemEdit.Text = "Edit details for existing person or business"
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItemUnlink.Name = "ToolStripMenuItemUnlink"
        Me.ToolStripMenuItemUnlink.Text = "Unlink selected person/business"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox1.Controls.Add(Me.radioPeople)
        Me.UiGroupBox1.Controls.Add(Me.radioBusiness)
        Me.UiGroupBox1.Controls.Add(Me.btnLink)
        Me.UiGroupBox1.Controls.Add(Me.btnNew)
        Me.UiGroupBox1.Location = New System.Drawing.Point(7, 459)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(226, 61)
        Me.UiGroupBox1.TabIndex = 9
        '
        'radioPeople
        '
        Me.radioPeople.Checked = True
        Me.radioPeople.Location = New System.Drawing.Point(7, 11)
        Me.radioPeople.Name = "radioPeople"
        Me.radioPeople.Size = New System.Drawing.Size(73, 19)
        Me.radioPeople.TabIndex = 0
        Me.radioPeople.Text = "People"
        '
        'radioBusiness
        '
        Me.radioBusiness.Location = New System.Drawing.Point(7, 37)
        Me.radioBusiness.Name = "radioBusiness"
        Me.radioBusiness.Size = New System.Drawing.Size(70, 19)
        Me.radioBusiness.TabIndex = 1
        Me.radioBusiness.Text = "Business"
        '
        'btnLink
        '
        Me.btnLink.Location = New System.Drawing.Point(86, 21)
        Me.btnLink.Name = "btnLink"
        Me.btnLink.Size = New System.Drawing.Size(55, 23)
        Me.btnLink.TabIndex = 2
        Me.btnLink.Text = "&Link"
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(155, 21)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(55, 23)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "&New"
        '
        'btnReport
        '
        Me.btnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReport.Location = New System.Drawing.Point(286, 480)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(110, 23)
        Me.btnReport.TabIndex = 10
        Me.btnReport.Text = "&Print Report"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(410, 480)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(120, 23)
        Me.btnDelete.TabIndex = 11
        Me.btnDelete.Text = "&Delete Document"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(569, 478)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(90, 28)
        Me.btnExit.TabIndex = 12
        Me.btnExit.Text = "Ok"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(677, 478)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        '
        'lblUpdated
        '
        Me.lblUpdated.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUpdated.Location = New System.Drawing.Point(8, 523)
        Me.lblUpdated.Name = "lblUpdated"
        Me.lblUpdated.Size = New System.Drawing.Size(568, 16)
        Me.lblUpdated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmFranceCensus
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 542)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPersonalFileID)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboCounty)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboCountry)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboDistrict)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboSource)
        Me.Controls.Add(Me.btnSource)
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.uitabFileDesc)
        Me.Controls.Add(Me.grdLink)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblUpdated)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(762, 478)
        Me.Name = "frmFranceCensus"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "French Census"
        Me.cmsCombos.ResumeLayout(False)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitabFile.ResumeLayout(False)
        Me.uitabDesc.ResumeLayout(False)
        CType(Me.uitabFileDesc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitabFileDesc.ResumeLayout(False)
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrdLink.ResumeLayout(False)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
