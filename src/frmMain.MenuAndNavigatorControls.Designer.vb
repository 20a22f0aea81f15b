Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItemClear As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem82 As System.Windows.Forms.MenuItem
    Friend WithEvents ShowGridMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ShowCompositeMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ResetFileSyncMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMediaTool As System.Windows.Forms.MenuItem
    Friend WithEvents altEditToolstripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMRU5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMRU6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMRU7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMRU8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMRU9 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMRU10 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuMRUFiles As System.Windows.Forms.MenuItem
    Friend WithEvents C1DynamicHelp1 As C1.Win.C1DynamicHelp.C1DynamicHelp
    Friend WithEvents mnuRegenAltSurnames As System.Windows.Forms.MenuItem
    Friend WithEvents xferSyncMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpWarningTimer As System.Windows.Forms.Timer
    Friend WithEvents btnExpWarning As System.Windows.Forms.Button
    Friend WithEvents mnuHelp_License As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileTxfr_AQ As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileTxfr_FH As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileTxfr_FTM As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_Repositories As System.Windows.Forms.MenuItem
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelp_Reg As System.Windows.Forms.MenuItem
End Class
