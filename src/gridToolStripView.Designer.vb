<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gridToolStripView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gridToolStripView))
        Me.toolstripMain = New System.Windows.Forms.ToolStrip
        Me.toolstripbuttonColumns = New System.Windows.Forms.ToolStripDropDownButton
        Me.columnselectionSurnameGiven = New System.Windows.Forms.ToolStripMenuItem
        Me.columnselectionOtherGiven = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ColumnTitleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolstripbuttonCondition = New System.Windows.Forms.ToolStripDropDownButton
        Me.conditionitemStartsWith = New System.Windows.Forms.ToolStripMenuItem
        Me.conditionitemContains = New System.Windows.Forms.ToolStripMenuItem
        Me.conditionitemEqual = New System.Windows.Forms.ToolStripMenuItem
        Me.toolstripTextBoxCriteria = New System.Windows.Forms.ToolStripTextBox
        Me.toolstripbuttonFind = New System.Windows.Forms.ToolStripSplitButton
        Me.SimpleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AdvancedToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.toolstripbuttonFilter = New System.Windows.Forms.ToolStripSplitButton
        Me.SimpleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdvancedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolstripbuttonClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.DisplayModeButton = New System.Windows.Forms.ToolStripButton
        Me.toolstripMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolstripMain
        '
        Me.toolstripMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolstripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripbuttonColumns, Me.toolstripbuttonCondition, Me.toolstripTextBoxCriteria, Me.toolstripbuttonFind, Me.toolstripbuttonFilter, Me.toolstripbuttonClear, Me.ToolStripSeparator1, Me.DisplayModeButton})
        Me.toolstripMain.Location = New System.Drawing.Point(0, 0)
        Me.toolstripMain.Name = "toolstripMain"
        Me.toolstripMain.Size = New System.Drawing.Size(750, 25)
        Me.toolstripMain.TabIndex = 0
        '
        'toolstripbuttonColumns
        '
        Me.toolstripbuttonColumns.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolstripbuttonColumns.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.columnselectionSurnameGiven, Me.columnselectionOtherGiven, Me.ToolStripMenuItem3, Me.ColumnTitleToolStripMenuItem})
        Me.toolstripbuttonColumns.Image = CType(resources.GetObject("toolstripbuttonColumns.Image"), System.Drawing.Image)
        Me.toolstripbuttonColumns.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolstripbuttonColumns.Name = "toolstripbuttonColumns"
        Me.toolstripbuttonColumns.Size = New System.Drawing.Size(103, 22)
        Me.toolstripbuttonColumns.Text = "Surname, Given"
        Me.toolstripbuttonColumns.ToolTipText = "Select desired data column(s)"
        '
        'columnselectionSurnameGiven
        '
        Me.columnselectionSurnameGiven.Name = "columnselectionSurnameGiven"
        Me.columnselectionSurnameGiven.Size = New System.Drawing.Size(230, 22)
        Me.columnselectionSurnameGiven.Text = "Surname, Given Name"
        Me.columnselectionSurnameGiven.ToolTipText = "Applies to both surname and given name columns (enter text criteria as Surname, Gi" & _
            "ven Names)"
        '
        'columnselectionOtherGiven
        '
        Me.columnselectionOtherGiven.Name = "columnselectionOtherGiven"
        Me.columnselectionOtherGiven.Size = New System.Drawing.Size(230, 22)
        Me.columnselectionOtherGiven.Text = "Other Surnames, Given Name"
        Me.columnselectionOtherGiven.ToolTipText = "Applies to both Other Surnames and Given Name columns (Other surnames will be test" & _
            "ed individually if there are multiple marriages)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(227, 6)
        '
        'ColumnTitleToolStripMenuItem
        '
        Me.ColumnTitleToolStripMenuItem.Name = "ColumnTitleToolStripMenuItem"
        Me.ColumnTitleToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.ColumnTitleToolStripMenuItem.Text = "Column Title"
        '
        'toolstripbuttonCondition
        '
        Me.toolstripbuttonCondition.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolstripbuttonCondition.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.conditionitemStartsWith, Me.conditionitemContains, Me.conditionitemEqual})
        Me.toolstripbuttonCondition.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolstripbuttonCondition.Name = "toolstripbuttonCondition"
        Me.toolstripbuttonCondition.Size = New System.Drawing.Size(77, 22)
        Me.toolstripbuttonCondition.Text = "Starts With"
        Me.toolstripbuttonCondition.ToolTipText = "Select how search criteria is to be applied"
        '
        'conditionitemStartsWith
        '
        Me.conditionitemStartsWith.Name = "conditionitemStartsWith"
        Me.conditionitemStartsWith.Size = New System.Drawing.Size(131, 22)
        Me.conditionitemStartsWith.Text = "Starts With"
        Me.conditionitemStartsWith.ToolTipText = "Matches the grid records which begin with the text criteria defined."
        '
        'conditionitemContains
        '
        Me.conditionitemContains.Name = "conditionitemContains"
        Me.conditionitemContains.Size = New System.Drawing.Size(131, 22)
        Me.conditionitemContains.Text = "Contains"
        Me.conditionitemContains.ToolTipText = "Matches the grid records where the text criteria is included anywhere within the " & _
            "grids text"
        '
        'conditionitemEqual
        '
        Me.conditionitemEqual.Name = "conditionitemEqual"
        Me.conditionitemEqual.Size = New System.Drawing.Size(131, 22)
        Me.conditionitemEqual.Text = "Equals"
        Me.conditionitemEqual.ToolTipText = "Matches the grid records where the grid text is exactly the same as the text crit" & _
            "eria"
        '
        'toolstripTextBoxCriteria
        '
        Me.toolstripTextBoxCriteria.Name = "toolstripTextBoxCriteria"
        Me.toolstripTextBoxCriteria.Size = New System.Drawing.Size(150, 25)
        Me.toolstripTextBoxCriteria.ToolTipText = "Enter text to search or filter for"
        '
        'toolstripbuttonFind
        '
        Me.toolstripbuttonFind.BackColor = System.Drawing.SystemColors.Control
        Me.toolstripbuttonFind.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SimpleToolStripMenuItem1, Me.AdvancedToolStripMenuItem1})
        Me.toolstripbuttonFind.Image = CType(resources.GetObject("toolstripbuttonFind.Image"), System.Drawing.Image)
        Me.toolstripbuttonFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.toolstripbuttonFind.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.toolstripbuttonFind.Name = "toolstripbuttonFind"
        Me.toolstripbuttonFind.Size = New System.Drawing.Size(62, 22)
        Me.toolstripbuttonFind.Text = "Find"
        Me.toolstripbuttonFind.ToolTipText = "Find the first record in the grid matching the defined criteria"
        '
        'SimpleToolStripMenuItem1
        '
        Me.SimpleToolStripMenuItem1.Name = "SimpleToolStripMenuItem1"
        Me.SimpleToolStripMenuItem1.Size = New System.Drawing.Size(127, 22)
        Me.SimpleToolStripMenuItem1.Text = "Simple"
        '
        'AdvancedToolStripMenuItem1
        '
        Me.AdvancedToolStripMenuItem1.Name = "AdvancedToolStripMenuItem1"
        Me.AdvancedToolStripMenuItem1.Size = New System.Drawing.Size(127, 22)
        Me.AdvancedToolStripMenuItem1.Text = "Advanced"
        '
        'toolstripbuttonFilter
        '
        Me.toolstripbuttonFilter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SimpleToolStripMenuItem, Me.AdvancedToolStripMenuItem})
        Me.toolstripbuttonFilter.Image = CType(resources.GetObject("toolstripbuttonFilter.Image"), System.Drawing.Image)
        Me.toolstripbuttonFilter.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.toolstripbuttonFilter.Name = "toolstripbuttonFilter"
        Me.toolstripbuttonFilter.Size = New System.Drawing.Size(65, 22)
        Me.toolstripbuttonFilter.Text = "Filter"
        Me.toolstripbuttonFilter.ToolTipText = "Filter the grid list to show only those records meeting the defined criteria"
        '
        'SimpleToolStripMenuItem
        '
        Me.SimpleToolStripMenuItem.Name = "SimpleToolStripMenuItem"
        Me.SimpleToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.SimpleToolStripMenuItem.Text = "Simple"
        '
        'AdvancedToolStripMenuItem
        '
        Me.AdvancedToolStripMenuItem.Name = "AdvancedToolStripMenuItem"
        Me.AdvancedToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.AdvancedToolStripMenuItem.Text = "Advanced"
        '
        'toolstripbuttonClear
        '
        Me.toolstripbuttonClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolstripbuttonClear.Name = "toolstripbuttonClear"
        Me.toolstripbuttonClear.Size = New System.Drawing.Size(38, 22)
        Me.toolstripbuttonClear.Text = "Clear"
        Me.toolstripbuttonClear.ToolTipText = "Reset grid to show all data"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'DisplayModeButton
        '
        Me.DisplayModeButton.Image = My.Resources.Resources.tree16
        Me.DisplayModeButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DisplayModeButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DisplayModeButton.Name = "DisplayModeButton"
        Me.DisplayModeButton.Size = New System.Drawing.Size(117, 22)
        Me.DisplayModeButton.Text = "Show Composite"
        Me.DisplayModeButton.ToolTipText = "Change the screen display mode."
        '
        'gridToolStripView
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.toolstripMain)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "gridToolStripView"
        Me.Size = New System.Drawing.Size(750, 25)
        Me.toolstripMain.ResumeLayout(False)
        Me.toolstripMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolstripbuttonColumns As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents columnselectionSurnameGiven As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents columnselectionOtherGiven As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ColumnTitleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripTextBoxCriteria As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents toolstripbuttonCondition As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents conditionitemStartsWith As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents conditionitemContains As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents conditionitemEqual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripbuttonClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents toolstripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents toolstripbuttonFilter As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents SimpleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdvancedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripbuttonFind As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents SimpleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdvancedToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayModeButton As System.Windows.Forms.ToolStripButton

End Class
