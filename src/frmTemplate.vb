''' <summary>
''' Asks which kind of document to make from a research log entry (frmResearch ShowTemplate). The
''' list holds the document types of tblDocumentType that MResearchLogTemplate.OpenTemplate can
''' open; DocumentType is the one chosen and IsClosedOK tells whether OK closed the dialog.
''' </summary>
Public Class frmTemplate

    ''' <summary>
    ''' Stays False unless btnOK_Click runs, so closing the form any other way reads as a cancel.
    ''' </summary>
    Private mblnIsClosedOK As Boolean
    ''' <summary>
    ''' Only btnOK_Click sets this, so it stays dtNothing after a cancel or a close without a
    ''' choice.
    ''' </summary>
    Private menmDocumentType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing

    ''' <summary>One entry of the list: the type's name as tblDocumentType gives it.</summary>
    Private Class DocTypeItem
        Public ID As CBLDoc.DocTypeEnum
        Public Name As String
        ''' <summary>
        ''' The ListBox shows each item by its ToString, so the list shows the table's name while
        ''' the ID stays with the item.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public ReadOnly Property IsClosedOK() As Boolean
        Get
            Return mblnIsClosedOK
        End Get
    End Property

    Public ReadOnly Property DocumentType() As CBLDoc.DocTypeEnum
        Get
            Return menmDocumentType
        End Get
    End Property

    Private Sub frmTemplate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As DataSet
        Dim item As DocTypeItem
        ' Reset on each load, so a reused instance does not report an earlier OK.
        mblnIsClosedOK = False
        lstDocType.Items.Clear()
        Try
            ' Rows come sorted by name, so the list is alphabetical once IsTemplateType has
            ' dropped the types it rejects.
            ds = gclsDAClooz.SQLExecute("SELECT DocumentTypeID, DocumentType FROM tblDocumentType ORDER BY DocumentType")
            For Each row As DataRow In ds.Tables(0).Rows
                ' The DBNull check comes first because CInt on a DBNull value would throw, and
                ' AndAlso skips the conversion for such rows.
                If Not IsDBNull(row("DocumentTypeID")) AndAlso IsTemplateType(CType(CInt(row("DocumentTypeID")), CBLDoc.DocTypeEnum)) Then
                    item = New DocTypeItem
                    item.ID = CType(CInt(row("DocumentTypeID")), CBLDoc.DocTypeEnum)
                    ' A missing name falls back to the enum member's own name.
                    item.Name = IIf(IsDBNull(row("DocumentType")), item.ID.ToString, row("DocumentType"))
                    lstDocType.Items.Add(item)
                End If
            Next
        Catch ex As Exception
            ' If the query or a row fails, the error is shown and the list keeps any rows added
            ' before the failure.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        ' OK stays disabled until a row is selected, so btnOK_Click always finds a selected item.
        btnOK.Enabled = False
    End Sub

    ''' <summary>
    ''' The types OpenTemplate opens a form for: the censuses by their name prefix, the documents,
    ''' the census substitutes, buildings, photos, maps and the all-census forms.
    ''' </summary>
    Private Shared Function IsTemplateType(ByVal DocType As CBLDoc.DocTypeEnum) As Boolean
        Dim sName As String = DocType.ToString
        ' Any member whose name starts with one of these prefixes passes, whether or not it
        ' appears in the Select below.
        If sName.StartsWith("dtUK") Or sName.StartsWith("dtFR") Or sName.StartsWith("dtGR") Or sName.StartsWith("dtIR") _
           Or sName.StartsWith("dtNRW") Or sName.StartsWith("dtCAN") Or sName.StartsWith("dtUS") Then
            Return True
        End If
        ' Other types pass only if listed here, and everything else, dtNothing included, returns
        ' False.
        Select Case DocType
            Case CBLDoc.DocTypeEnum.dtGenericDocument, CBLDoc.DocTypeEnum.dtBirthRecord, CBLDoc.DocTypeEnum.dtCorrespondence, _
                 CBLDoc.DocTypeEnum.dtDeathRecord, CBLDoc.DocTypeEnum.dtDeed, CBLDoc.DocTypeEnum.dtFuneralRecord, _
                 CBLDoc.DocTypeEnum.dtMarriageRecord, CBLDoc.DocTypeEnum.dtNaturalization, CBLDoc.DocTypeEnum.dtPassengerListEarly, _
                 CBLDoc.DocTypeEnum.dtPassengerListLater, CBLDoc.DocTypeEnum.dtSSDI, _
                 CBLDoc.DocTypeEnum.dtDirPopulation, CBLDoc.DocTypeEnum.dtDirReligious, CBLDoc.DocTypeEnum.dtDirFarm, _
                 CBLDoc.DocTypeEnum.dtDirSchool, CBLDoc.DocTypeEnum.dtTaxRecord, CBLDoc.DocTypeEnum.dtIrishValuation, _
                 CBLDoc.DocTypeEnum.dtIrishTithe, CBLDoc.DocTypeEnum.dtVotersList, CBLDoc.DocTypeEnum.dtBuilding, _
                 CBLDoc.DocTypeEnum.dtMap, CBLDoc.DocTypeEnum.dtPhoto, _
                 CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold, CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                Return True
        End Select
        Return False
    End Function

    Private Sub lstDocType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDocType.SelectedIndexChanged
        btnOK.Enabled = lstDocType.SelectedItem IsNot Nothing
    End Sub

    Private Sub lstDocType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDocType.DoubleClick
        ' The guard matters because a double-click on empty space leaves nothing selected.
        If lstDocType.SelectedItem IsNot Nothing Then btnOK_Click(btnOK, EventArgs.Empty)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The cast holds because the list only ever holds DocTypeItem objects.
        menmDocumentType = CType(lstDocType.SelectedItem, DocTypeItem).ID
        mblnIsClosedOK = True
        ' The caller reads IsClosedOK and DocumentType once the dialog has closed.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnIsClosedOK = False
        Me.Close()
    End Sub

End Class
