' Loads one 1880 or 1885 census entry, stored as two linked document types, into this form and
' shows it modally. ShowModal pairs the caller's part-one type with its part-two type, prepares
' the controls, reads both records by ID and fills the form. When a copy source is given, it
' clears the form and refills it from that record instead.
Imports Clooz.frmUSCensus

Partial Public Class frm1880ManDetail
	Inherits System.Windows.Forms.Form

    Public mblnValueChange As Boolean
    Private mudtUSCensusDetail_E As CBLCensus.USCensusDetails_E
    Private mudtUSCensusDetail_F As CBLCensus.USCensusDetails_F
    Private menmDocType1 As CBLDoc.DocTypeEnum
    Private menmDocType2 As CBLDoc.DocTypeEnum

#Region "Properties"
    ''' <summary>
    ''' Exposes only the part-one record; the part-two record stays private.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails_E
        Get
            Return mudtUSCensusDetail_E
        End Get
    End Property

    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

    Public Property RequireCompanyName() As Boolean
        Get
            Return mbRequireCompanyName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireCompanyName = Value
        End Set
    End Property

#End Region

    Public Overloads Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, ByVal DocType As CBLDoc.DocTypeEnum, Optional ByVal CopyDataID As Integer = -1)
        Dim objUSCensus As CBLCensus
        Dim udtUSCensusDetailsCopy_E As CBLCensus.USCensusDetails_E
        Dim udtUSCensusDetailsCopy_F As CBLCensus.USCensusDetails_F

        mclsForm = CType(Form, frmUSCensus)

        menmDocType1 = DocType

        ' Only these two part-one types are mapped, so any other DocType leaves menmDocType2
        ' unchanged.
        If DocType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 Then
            menmDocType2 = CBLDoc.DocTypeEnum.dtUS1880ManCensus2
        ElseIf DocType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 Then
            menmDocType2 = CBLDoc.DocTypeEnum.dtUS1885ManCensus2
        End If

        'Tell this form to deal with the combobox dropdown.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ControlsInit()

        'show the data from the database.
        objUSCensus = New CBLCensus
        With objUSCensus
            ' Both reads use the same ID and argument 15, and each result is cast to the structure
            ' matching its type.
            mudtUSCensusDetail_E = CType(.USCensusGet(menmDocType1, CInt(ID), 15), CBLCensus.USCensusDetails_E)
            mudtUSCensusDetail_F = CType(.USCensusGet(menmDocType2, CInt(ID), 15), CBLCensus.USCensusDetails_F)
        End With

        FormDataFillE(mudtUSCensusDetail_E)
        FormDataFillF(mudtUSCensusDetail_F)
        ' The default of -1 means no copy. Otherwise the copied values replace the form's
        ' contents, while the module fields still hold the records for ID.
        If Not CopyDataID = -1 Then
            MCommon.FormDataClear(Me)
            With objUSCensus
                udtUSCensusDetailsCopy_E = CType(.USCensusGet(menmDocType1, CopyDataID, 15), CBLCensus.USCensusDetails_E)
                udtUSCensusDetailsCopy_F = CType(.USCensusGet(menmDocType2, CopyDataID, 15), CBLCensus.USCensusDetails_F)
            End With

            FormDataFillECopy(udtUSCensusDetailsCopy_E)
            FormDataFillFCopy(udtUSCensusDetailsCopy_F)
        End If


        ' This is reset after all filling, so values loaded here are not counted as changes.
        mblnValueChange = False
        Me.ShowDialog()

    End Sub

End Class
