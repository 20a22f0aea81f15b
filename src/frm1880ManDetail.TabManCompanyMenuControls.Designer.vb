Partial Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCompany As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents tabMan As System.Windows.Forms.TabControl
End Class
