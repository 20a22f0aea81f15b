Partial Class frmEventTransfer
    Inherits System.Windows.Forms.Form

    Friend WithEvents colDocumentRole As Infralution.Controls.VirtualTree.Column
    Friend WithEvents btnFamily As Janus.Windows.EditControls.UIButton
    Friend WithEvents ParentChildCombo As Infralution.Controls.VirtualTree.CellEditor
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ObjectRowBinding1 As Infralution.Controls.VirtualTree.ObjectRowBinding
    Friend WithEvents rowBindingcFamilyMember As Infralution.Controls.VirtualTree.ObjectRowBinding
    Friend WithEvents ObjectRowBinding2 As Infralution.Controls.VirtualTree.ObjectRowBinding
    Friend WithEvents colBMD As Infralution.Controls.VirtualTree.Column
    Friend WithEvents lblItalics As System.Windows.Forms.Label
    Friend WithEvents vtContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddPersonMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemovePersonMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddFamilyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveFamilyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnShowSuggestions As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageTabPage As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents vtImage As CloozVirtualTree
    Friend WithEvents Column1 As Infralution.Controls.VirtualTree.Column
    Friend WithEvents Column2 As Infralution.Controls.VirtualTree.Column
    Friend WithEvents CellEditor3 As Infralution.Controls.VirtualTree.CellEditor
    Friend WithEvents UniversalEditBox5 As Infralution.Controls.UniversalEditBox
    Friend WithEvents Column3 As Infralution.Controls.VirtualTree.Column
    Friend WithEvents ChkbxEditor4 As Infralution.Controls.VirtualTree.CellEditor
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents ExEditor4 As Infralution.Controls.VirtualTree.CellEditor
    Friend WithEvents EditBox2 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents ExImageEditor As Infralution.Controls.VirtualTree.CellEditor
    Friend WithEvents EditBox4 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditAltIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents radioNewExternalSrc As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radioUseExternalSrc As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents grpboxLegacy As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents radioUseExternalRepos As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radioNewExternalRepos As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents lblExternalRepos As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AdvancedOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblAdvancedExport As System.Windows.Forms.Label

End Class
