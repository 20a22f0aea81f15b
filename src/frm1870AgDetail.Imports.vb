Option Strict Off
Imports Clooz.CloozCode
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class frm1870AgDetail
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

End Class
