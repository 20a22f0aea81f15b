<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFamilyMember
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnAdd = New Janus.Windows.EditControls.UIButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.vtFamily = New Clooz.CloozVirtualTree
        Me.PeoplePrefixCol = New Infralution.Controls.VirtualTree.Column
        Me.CellEditorPeople = New Infralution.Controls.VirtualTree.CellEditor
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.colPeople1 = New Infralution.Controls.VirtualTree.Column
        Me.colParentChild = New Infralution.Controls.VirtualTree.Column
        Me.ParChildCombo = New Infralution.Controls.VirtualTree.CellEditor
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.colRole = New Infralution.Controls.VirtualTree.Column
        Me.colBMD = New Infralution.Controls.VirtualTree.Column
        Me.UnivTextEditor2 = New Infralution.Controls.VirtualTree.CellEditor
        Me.UniversalEditBox2 = New Infralution.Controls.UniversalEditBox
        Me.colCID = New Infralution.Controls.VirtualTree.Column
        Me.colRIN = New Infralution.Controls.VirtualTree.Column
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.vtFamily, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(237, 373)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(92, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "Add to Family"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(389, 373)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'vtFamily
        '
        Me.vtFamily.AllowDrop = False
        Me.vtFamily.AllowIndividualRowResize = False
        Me.vtFamily.AllowMultiSelect = False
        Me.vtFamily.AllowRowResize = False
        Me.vtFamily.AllowUserPinnedColumns = False
        Me.vtFamily.AllowUserShowHideColumns = False
        Me.vtFamily.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vtFamily.Columns.Add(Me.PeoplePrefixCol)
        Me.vtFamily.Columns.Add(Me.colPeople1)
        Me.vtFamily.Columns.Add(Me.colParentChild)
        Me.vtFamily.Columns.Add(Me.colRole)
        Me.vtFamily.Columns.Add(Me.colBMD)
        Me.vtFamily.Columns.Add(Me.colCID)
        Me.vtFamily.Columns.Add(Me.colRIN)
        Me.vtFamily.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vtFamily.EditOnKeyPress = True
        Me.vtFamily.Editors.Add(Me.UnivTextEditor2)
        Me.vtFamily.Editors.Add(Me.CellEditorPeople)
        Me.vtFamily.Editors.Add(Me.ParChildCombo)
        Me.vtFamily.HeaderStyle.BorderSide = System.Windows.Forms.Border3DSide.Right
        Me.vtFamily.HeaderStyle.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.vtFamily.HeaderStyle.BorderWidth = 1
        Me.vtFamily.HeaderStyle.WordWrap = True
        Me.vtFamily.Location = New System.Drawing.Point(0, 0)
        Me.vtFamily.MainColumn = Me.colPeople1
        Me.vtFamily.Name = "vtFamily"
        Me.vtFamily.PrefixColumn = Me.PeoplePrefixCol
        Me.vtFamily.ShowRootRow = False
        Me.vtFamily.Size = New System.Drawing.Size(701, 354)
        Me.vtFamily.StyleTemplate = Infralution.Controls.VirtualTree.StyleTemplate.Sheet2007
        Me.vtFamily.TabIndex = 11
        Me.vtFamily.UseThemedHeaders = False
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
        Me.CheckBox3.TabIndex = 9
        Me.CheckBox3.Visible = False
        '
        'colPeople1
        '
        Me.colPeople1.AutoFitWeight = 2.0!
        Me.colPeople1.Caption = "Name"
        Me.colPeople1.Hidable = False
        Me.colPeople1.MinWidth = 100
        Me.colPeople1.Movable = False
        Me.colPeople1.Name = "colPeople1"
        Me.colPeople1.ShowPinIcon = False
        Me.colPeople1.Sortable = False
        Me.colPeople1.Width = 150
        '
        'colParentChild
        '
        Me.colParentChild.Caption = "Parent/Child"
        Me.colParentChild.CellEditor = Me.ParChildCombo
        Me.colParentChild.Name = "colParentChild"
        Me.colParentChild.Width = 75
        '
        'ParChildCombo
        '
        Me.ParChildCombo.Control = Me.ComboBox1
        Me.ParChildCombo.DisplayMode = Infralution.Controls.VirtualTree.CellEditorDisplayMode.Always
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteCustomSource.AddRange(New String() {"Parent", "Child"})
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Visible = False
        '
        'colRole
        '
        Me.colRole.Caption = "Role (in document)"
        Me.colRole.CellStyle.HorzAlignment = System.Drawing.StringAlignment.Center
        Me.colRole.MinWidth = 100
        Me.colRole.Name = "colRole"
        Me.colRole.Width = 125
        '
        'colBMD
        '
        Me.colBMD.Caption = "Birth, Marriage, Death Dates"
        Me.colBMD.CellEditor = Me.UnivTextEditor2
        Me.colBMD.Hidable = False
        Me.colBMD.MinWidth = 100
        Me.colBMD.Movable = False
        Me.colBMD.Name = "colBMD"
        Me.colBMD.ShowPinIcon = False
        Me.colBMD.Sortable = False
        Me.colBMD.Width = 200
        '
        'UnivTextEditor2
        '
        Me.UnivTextEditor2.Control = Me.UniversalEditBox2
        Me.UnivTextEditor2.DisplayMode = Infralution.Controls.VirtualTree.CellEditorDisplayMode.Always
        '
        'UniversalEditBox2
        '
        Me.UniversalEditBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UniversalEditBox2.Location = New System.Drawing.Point(0, 0)
        Me.UniversalEditBox2.Name = "UniversalEditBox2"
        Me.UniversalEditBox2.Size = New System.Drawing.Size(444, 20)
        Me.UniversalEditBox2.TabIndex = 10
        Me.UniversalEditBox2.Visible = False
        '
        'colCID
        '
        Me.colCID.Caption = "Clooz ID"
        Me.colCID.CellStyle.HorzAlignment = System.Drawing.StringAlignment.Center
        Me.colCID.Name = "colCID"
        Me.colCID.Width = 75
        '
        'colRIN
        '
        Me.colRIN.Caption = "RIN"
        Me.colRIN.CellEditor = Me.UnivTextEditor2
        Me.colRIN.CellStyle.HorzAlignment = System.Drawing.StringAlignment.Center
        Me.colRIN.Hidable = False
        Me.colRIN.Movable = False
        Me.colRIN.Name = "colRIN"
        Me.colRIN.ShowPinIcon = False
        Me.colRIN.Sortable = False
        Me.colRIN.ToolTip = "Legacy Record Idenitification Number (RIN)"
        Me.colRIN.Width = 51
        '
        'UiTab1
        '
        Me.UiTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiTab1.Controls.Add(Me.vtFamily)
        Me.UiTab1.Location = New System.Drawing.Point(0, 0)
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Size = New System.Drawing.Size(701, 356)
        Me.UiTab1.TabIndex = 12
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 700
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 600
        Me.ToolTip1.ReshowDelay = 4000
        '
        'frmFamilyMember
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(701, 412)
        Me.Controls.Add(Me.UiTab1)
        Me.Controls.Add(Me.UniversalEditBox2)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.Name = "frmFamilyMember"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Family Members"
        CType(Me.vtFamily, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAdd As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents vtFamily As CloozVirtualTree
    Friend WithEvents colPeople1 As Infralution.Controls.VirtualTree.Column
    Friend WithEvents colBMD As Infralution.Controls.VirtualTree.Column
    Friend WithEvents UnivTextEditor2 As Infralution.Controls.VirtualTree.CellEditor
    Friend WithEvents UniversalEditBox2 As Infralution.Controls.UniversalEditBox
    Friend WithEvents PeoplePrefixCol As Infralution.Controls.VirtualTree.Column
    Friend WithEvents CellEditorPeople As Infralution.Controls.VirtualTree.CellEditor
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents colRIN As Infralution.Controls.VirtualTree.Column
    Friend WithEvents colCID As Infralution.Controls.VirtualTree.Column
    Friend WithEvents colRole As Infralution.Controls.VirtualTree.Column
    Friend WithEvents colParentChild As Infralution.Controls.VirtualTree.Column
    Friend WithEvents ParChildCombo As Infralution.Controls.VirtualTree.CellEditor
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
