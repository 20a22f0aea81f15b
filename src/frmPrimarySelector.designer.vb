<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrimarySelector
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.vtPrimaries = New Clooz.CloozVirtualTree
        Me.colPeople1 = New Infralution.Controls.VirtualTree.Column
        Me.colRole = New Infralution.Controls.VirtualTree.Column
        Me.colID = New Infralution.Controls.VirtualTree.Column
        Me.PeoplePrefixCol = New Infralution.Controls.VirtualTree.Column
        Me.CellEditor1 = New Infralution.Controls.VirtualTree.CellEditor
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.radioOnePrimary = New Janus.Windows.EditControls.UIRadioButton
        Me.radioSeparate = New Janus.Windows.EditControls.UIRadioButton
        Me.btnOK = New Janus.Windows.EditControls.UIButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.vtPrimaries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(404, 37)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "This document has more than 1 person designated as Primary (or more than 2 for a " & _
            "marriage record)."
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox1.Controls.Add(Me.Label4)
        Me.UiGroupBox1.Controls.Add(Me.vtPrimaries)
        Me.UiGroupBox1.Controls.Add(Me.Label3)
        Me.UiGroupBox1.Controls.Add(Me.Label2)
        Me.UiGroupBox1.Controls.Add(Me.radioOnePrimary)
        Me.UiGroupBox1.Controls.Add(Me.radioSeparate)
        Me.UiGroupBox1.Location = New System.Drawing.Point(12, 78)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(642, 322)
        Me.UiGroupBox1.TabIndex = 2
        Me.UiGroupBox1.Text = "Chose how to resolve this: "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(313, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(197, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Persons marked as primary in document:"
        '
        'vtPrimaries
        '
        Me.vtPrimaries.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.vtPrimaries.Columns.Add(Me.colPeople1)
        Me.vtPrimaries.Columns.Add(Me.colRole)
        Me.vtPrimaries.Columns.Add(Me.colID)
        Me.vtPrimaries.Columns.Add(Me.PeoplePrefixCol)
        Me.vtPrimaries.Editors.Add(Me.CellEditor1)
        Me.vtPrimaries.Location = New System.Drawing.Point(212, 127)
        Me.vtPrimaries.MainColumn = Me.colPeople1
        Me.vtPrimaries.Name = "vtPrimaries"
        Me.vtPrimaries.PrefixColumn = Me.PeoplePrefixCol
        Me.vtPrimaries.ShowRootRow = False
        Me.vtPrimaries.Size = New System.Drawing.Size(424, 183)
        Me.vtPrimaries.TabIndex = 4
        '
        'colPeople1
        '
        Me.colPeople1.Caption = "Person"
        Me.colPeople1.Hidable = False
        Me.colPeople1.Movable = False
        Me.colPeople1.Name = "colPeople1"
        Me.colPeople1.Sortable = False
        Me.colPeople1.Width = 225
        '
        'colRole
        '
        Me.colRole.Caption = "Role"
        Me.colRole.CellStyle.HorzAlignment = System.Drawing.StringAlignment.Center
        Me.colRole.Hidable = False
        Me.colRole.Movable = False
        Me.colRole.Name = "colRole"
        Me.colRole.Selectable = False
        Me.colRole.Sortable = False
        '
        'colID
        '
        Me.colID.Caption = "Clooz ID"
        Me.colID.CellStyle.HorzAlignment = System.Drawing.StringAlignment.Center
        Me.colID.Hidable = False
        Me.colID.MinWidth = 25
        Me.colID.Movable = False
        Me.colID.Name = "colID"
        Me.colID.Selectable = False
        Me.colID.Sortable = False
        Me.colID.Width = 75
        '
        'PeoplePrefixCol
        '
        Me.PeoplePrefixCol.Caption = Nothing
        Me.PeoplePrefixCol.CellEditor = Me.CellEditor1
        Me.PeoplePrefixCol.Hidable = False
        Me.PeoplePrefixCol.MinWidth = 25
        Me.PeoplePrefixCol.Movable = False
        Me.PeoplePrefixCol.Name = "PeoplePrefixCol"
        Me.PeoplePrefixCol.Sortable = False
        Me.PeoplePrefixCol.Width = 25
        '
        'CellEditor1
        '
        Me.CellEditor1.Control = Me.CheckBox1
        Me.CellEditor1.DisplayMode = Infralution.Controls.VirtualTree.CellEditorDisplayMode.Always
        Me.CellEditor1.UseCellHeight = False
        Me.CellEditor1.UseCellWidth = False
        Me.CellEditor1.UsesLeftRightKeys = False
        Me.CellEditor1.UsesUpDownKeys = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(13, 13)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(59, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(270, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "(Witnesses will need to be manually selected for export.)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(59, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "(Select 2 for marriage records.)"
        '
        'radioOnePrimary
        '
        Me.radioOnePrimary.Location = New System.Drawing.Point(23, 120)
        Me.radioOnePrimary.Name = "radioOnePrimary"
        Me.radioOnePrimary.Size = New System.Drawing.Size(183, 23)
        Me.radioOnePrimary.TabIndex = 1
        Me.radioOnePrimary.TabStop = False
        Me.radioOnePrimary.Text = "Use this person as the Primary:"
        '
        'radioSeparate
        '
        Me.radioSeparate.Location = New System.Drawing.Point(23, 37)
        Me.radioSeparate.Name = "radioSeparate"
        Me.radioSeparate.Size = New System.Drawing.Size(381, 23)
        Me.radioSeparate.TabIndex = 0
        Me.radioSeparate.TabStop = False
        Me.radioSeparate.Text = "Treat each Primary person as a separate event (as in a register book)"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(232, 418)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(359, 419)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'frmPrimarySelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(666, 454)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmPrimarySelector"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Multiple persons designated as Primary"
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.vtPrimaries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents vtPrimaries As Clooz.CloozVirtualTree
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents radioOnePrimary As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radioSeparate As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents btnOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents colPeople1 As Infralution.Controls.VirtualTree.Column
    Friend WithEvents colRole As Infralution.Controls.VirtualTree.Column
    Friend WithEvents colID As Infralution.Controls.VirtualTree.Column
    Friend WithEvents PeoplePrefixCol As Infralution.Controls.VirtualTree.Column
    Friend WithEvents CellEditor1 As Infralution.Controls.VirtualTree.CellEditor
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton

End Class
