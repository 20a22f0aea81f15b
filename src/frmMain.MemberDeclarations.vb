Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Member Declarations"

#End Region

End Class
