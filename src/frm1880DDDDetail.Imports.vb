Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports System.Globalization.CultureInfo
Partial Public Class frm1880DDDDetail
    Inherits System.Windows.Forms.Form


End Class
