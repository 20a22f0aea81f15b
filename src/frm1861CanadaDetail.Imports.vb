Imports Clooz.CommonClass
Imports Clooz.CommonOperation
Imports Clooz.CommonConst
Imports Clooz.industry1861DataSet
Imports Clooz.FamilyRelationDataSet
Imports Clooz.DTLDataSet
Imports Infralution.Controls.VirtualTree
Imports Janus.Windows.GridEX

Partial Public Class frm1861CanadaDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
