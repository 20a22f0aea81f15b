Partial Public Class frm1871AgCanadaDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

End Class
