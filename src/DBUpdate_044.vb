Imports System.Data.OleDb

''' <summary>
''' The other saved-query texts that the upgrade steps (re)create with AddQuery, read like those of
''' DBUpdate_043 from the template catalogue, and the data fix run after the registration district
''' columns of tblDocuments are added.
''' </summary>
Friend Module DBUpdate_044

    Friend ReadOnly qryAllCensusGet As String = TemplateQueryText("qryAllCensusGet")
    Friend ReadOnly qryBaseBusinessCensusTab As String = TemplateQueryText("qryBaseBusinessCensusTab")
    Friend ReadOnly qryBaseBusinessCensusTabPeople As String = TemplateQueryText("qryBaseBusinessCensusTabPeople")
    Friend ReadOnly qryBaseBusinessImageTab As String = TemplateQueryText("qryBaseBusinessImageTab")
    Friend ReadOnly qryBaseBusinessResearchTab As String = TemplateQueryText("qryBaseBusinessResearchTab")
    Friend ReadOnly qryBasePersonCensusSubstTab As String = TemplateQueryText("qryBasePersonCensusSubstTab")
    Friend ReadOnly qryBasePersonDocumentTab As String = TemplateQueryText("qryBasePersonDocumentTab")
    Friend ReadOnly qryDocumentsGetCANCensuses As String = TemplateQueryText("qryDocumentsGetCANCensuses")
    Friend ReadOnly qryDocumentsGetGENCensuses As String = TemplateQueryText("qryDocumentsGetGENCensuses")
    Friend ReadOnly qryDocumentsGetUKCensuses As String = TemplateQueryText("qryDocumentsGetUKCensuses")
    Friend ReadOnly qryDocumentsGetUSCensuses As String = TemplateQueryText("qryDocumentsGetUSCensuses")
    Friend ReadOnly qryDocumentsUpdate As String = TemplateQueryText("qryDocumentsUpdate")
    Friend ReadOnly qryPeopleFileLinkCANCensusUpdate_2 As String = TemplateQueryText("qryPeopleFileLinkCANCensusUpdate_2")
    Friend ReadOnly qryPeopleFileLinkCANCensusUpdate_3 As String = TemplateQueryText("qryPeopleFileLinkCANCensusUpdate_3")
    Friend ReadOnly qryPeopleFileLinkCANCensusUpdate_A2 As String = TemplateQueryText("qryPeopleFileLinkCANCensusUpdate_A2")
    Friend ReadOnly qryPeopleFileLinkFRCensusUpdate As String = TemplateQueryText("qryPeopleFileLinkFRCensusUpdate")
    Friend ReadOnly qryPeopleFileLinkUKCensusUpdate As String = TemplateQueryText("qryPeopleFileLinkUKCensusUpdate")
    Friend ReadOnly qryPeopleFileLinkUSCensusUpdate_C As String = TemplateQueryText("qryPeopleFileLinkUSCensusUpdate_C")

    ''' <summary>
    ''' Run by Upgrade302 and ExecuteInitialize once the registration district columns of tblDocuments
    ''' are (re)added: a document without a district gets 0, the value the document form stores for none.
    ''' </summary>
    Friend ReadOnly qryDocRegUpdate As String = "UPDATE tblDocuments SET RegDID = IIf(RegDID Is Null, 0, RegDID), SubRDID = IIf(SubRDID Is Null, 0, SubRDID)"

    Private mTemplateQueries As Dictionary(Of String, String)

    ''' <summary>
    ''' The SQL of a saved query of the template database Clooz.dbm beside the program (its MSysQueries
    ''' catalogue), without the PARAMETERS clause, since AddQuery passes the parameter list separately.
    ''' The catalogue is read once.
    ''' </summary>
    Friend Function TemplateQueryText(ByVal QueryName As String) As String
        If mTemplateQueries Is Nothing Then
            Dim dictQueries As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Using conTemplate As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Clooz.dbm")
                conTemplate.Open()
                Using cmdQueries As New OleDbCommand("SELECT [Name], [SQL] FROM MSysQueries", conTemplate)
                    Using rdrQueries As OleDbDataReader = cmdQueries.ExecuteReader()
                        While rdrQueries.Read()
                            Dim strSQL As String = CStr(rdrQueries("SQL")).Trim()
                            If strSQL.StartsWith("PARAMETERS ", StringComparison.OrdinalIgnoreCase) Then
                                strSQL = strSQL.Substring(strSQL.IndexOf(";"c) + 1).Trim()
                            End If
                            dictQueries(CStr(rdrQueries("Name"))) = strSQL
                        End While
                    End Using
                End Using
            End Using
            mTemplateQueries = dictQueries
        End If
        Return mTemplateQueries(QueryName)
    End Function

End Module
