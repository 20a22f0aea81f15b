Partial Public Class frm1860AgDetail
    Inherits System.Windows.Forms.Form

End Class
