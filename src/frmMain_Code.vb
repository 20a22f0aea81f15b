' Saves and restores the main form's per-view display state. The grid layout and the virtual tree
' settings are serialized, encoded with MCommon.EncodeXMLString and stored in
' MSettings.ghtSettings under a key derived from the view type. On load they are decoded and
' reapplied. The ID of the record current in the grid is also remembered in mhtSelectedID under
' the same grid key, and that row is found again when the view returns. An empty key from
' GetLayoutName or GetVTLayoutName means the view has no stored state, so that save or load step
' is skipped.
Option Explicit On
Imports System.IO
Imports CLOOZ.CBLCommon
Imports System.Xml
Imports Janus.Windows.GridEX
Imports System.Text
Imports System.Collections.Generic

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "declarations"

#End Region

#Region "saving/loading layouts"

    ''' <summary>
    ''' Stores the grid part under the GetLayoutName key and the tree part under the GetVTLayoutName
    ''' key, so either part can be skipped on its own when its key is empty.
    ''' </summary>
    Private Sub SaveLayout(ByVal ViewType As CBLCommon.enmViewTypes)
        Dim strLayoutName As String
        Dim strLayout As String

        strLayoutName = GetLayoutName(ViewType)

        If strLayoutName <> vbNullString Then
            strLayout = Me.grdMain.GetLayout.LayoutString

            ' The old entry is removed before Add, so the key always ends up holding only the
            ' newest layout.
            If MSettings.ghtSettings.ContainsKey(strLayoutName) Then
                MSettings.ghtSettings.Remove(strLayoutName)
            End If

            ' The stored text is encoded here and decoded by DecodeXMLString in LoadLayout, so the
            ' two calls must stay paired.
            strLayout = MCommon.EncodeXMLString(strLayout)
            MSettings.ghtSettings.Add(strLayoutName, strLayout)
        End If

        strLayoutName = GetVTLayoutName(ViewType)
        ' When vtMain has no columns, nothing is written, and any tree settings saved earlier for
        ' this view are kept as they were.
        If strLayoutName <> vbNullString And vtMain.Columns.Count > 0 Then
            Dim str As New System.Text.StringBuilder
            Dim xmlString As String = ""

            Using xmlWriter As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(str)
                vtMain.WriteXml(xmlWriter, "CloozVTreeSettings")
                ' The writer is closed before str is read so that its buffered output reaches the
                ' StringBuilder; otherwise str.ToString could return incomplete XML.
                xmlWriter.Close()

                If MSettings.ghtSettings.ContainsKey(strLayoutName) Then
                    MSettings.ghtSettings.Remove(strLayoutName)
                End If

                xmlString = MCommon.EncodeXMLString(str.ToString)
                MSettings.ghtSettings.Add(strLayoutName, xmlString)
            End Using

        End If

    End Sub

    ''' <summary>
    ''' The current layout is cleared first, so when no stored layout exists the grid is left
    ''' without one rather than keeping the previous view's layout.
    ''' </summary>
    Private Sub LoadLayout(ByVal ViewType As CBLCommon.enmViewTypes)
        Dim strLayoutName As String
        Dim strLayoutString As String

        strLayoutName = GetLayoutName(ViewType)
        grdMain.CurrentLayout = Nothing

        ' CheckGridConfig runs only on the first call; the flag is then cleared.
        If Me.FirstLoadLayout Then
            MSettings.CheckGridConfig()
            Me.FirstLoadLayout = False
        End If

        If strLayoutName = vbNullString Then Exit Sub
        If MSettings.ghtSettings.ContainsKey(strLayoutName) Then
            strLayoutString = MSettings.ghtSettings.Item(strLayoutName)
            If strLayoutString = vbNullString Then Exit Sub
            strLayoutString = MCommon.DecodeXMLString(strLayoutString)
            Dim ly As New GridEXLayout
            ly.LayoutString = strLayoutString

            grdMain.Layouts.Clear()
            grdMain.Layouts.Add(ly)
            grdMain.CurrentLayout = ly

            ' In the People view, a stored layout without a SyncID column is discarded by clearing
            ' RootTable, which the check below then treats like an unusable layout.
            If ViewType = enmViewTypes.vtPeople Then
                If grdMain.RootTable IsNot Nothing AndAlso Not grdMain.RootTable.Columns.Contains("SyncID") Then
                    grdMain.RootTable = Nothing
                End If
            End If

            ' A layout that produced no root table (or was discarded above) is dropped entirely,
            ' and ResetGridConfig is called.
            If grdMain.RootTable Is Nothing Then
                grdMain.Layouts.Clear()
                grdMain.CurrentLayout = Nothing
                MSettings.ResetGridConfig()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the tree half of SaveLayout; when the key is missing or its stored value is empty,
    ''' vtMain keeps its current settings.
    ''' </summary>
    Private Sub LoadVTLayout(ByVal ViewType As CBLCommon.enmViewTypes)
        Dim strLayoutName As String
        Dim strLayoutString As String

        strLayoutName = GetVTLayoutName(ViewType)

        If strLayoutName = vbNullString Then Exit Sub
        If MSettings.ghtSettings.ContainsKey(strLayoutName) Then
            strLayoutString = MSettings.ghtSettings.Item(strLayoutName)
            If strLayoutString = vbNullString Then Exit Sub
            strLayoutString = MCommon.DecodeXMLString(strLayoutString)

            Dim str As New System.IO.StringReader(strLayoutString)
            Dim xmlReader As New System.Xml.XmlTextReader(str)

            ' MoveToContent skips the XML declaration so ReadXml starts on the root element.
            xmlReader.MoveToContent()
            vtMain.ReadXml(xmlReader)
            xmlReader.Close()
            str.Close()

        End If
    End Sub

    ''' <summary>
    ''' These strings are the keys of saved settings and selections; renaming one orphans values
    ''' already stored. For example, vtList maps to "Grid Lists" here but to "" in GetVTLayoutName,
    ''' so the list view keeps a grid layout but no tree settings.
    ''' </summary>
    Private Function GetLayoutName(ByVal ViewType As CBLCommon.enmViewTypes) As String
        Dim returnValue As String
        Select Case ViewType
            Case enmViewTypes.vtAllCensuses
                returnValue = "Grid All Censuses"
            Case enmViewTypes.vtSources
                returnValue = "Grid Sources"
            Case enmViewTypes.vtDocuments
                returnValue = "Grid Documents"
            Case enmViewTypes.vtResearch
                returnValue = "Grid Researches"
            Case enmViewTypes.vtImages
                returnValue = "Grid Images"
            Case enmViewTypes.vtPeople
                returnValue = "Grid People"
            Case enmViewTypes.vtBusinesses
                returnValue = "Grid Businesses"
            Case enmViewTypes.vtBuildings
                returnValue = "Grid Buildings"
            Case enmViewTypes.vtCensusSubst
                returnValue = "Grid Substitutes"
            Case enmViewTypes.vtFRCensuses
                returnValue = "Grid French Censuses"
            Case enmViewTypes.vtGRCensuses
                returnValue = "Grid Germany Censuses"
            Case enmViewTypes.vtNRWCensuses
                returnValue = "Grid Norwegian Censuses"
            Case enmViewTypes.vtIRCensuses
                returnValue = "Grid Irish Censuses"
            Case enmViewTypes.vtUKCensuses
                returnValue = "Grid UK Censuses"
            Case enmViewTypes.vtCANCensuses
                returnValue = "Grid Canadian Censuses"
            Case enmViewTypes.vtUSCensuses
                returnValue = "Grid US Censuses"
            Case enmViewTypes.vtList
                returnValue = "Grid Lists"
            Case enmViewTypes.vtRepository
                returnValue = "Grid Repositories"
            Case enmViewTypes.vtExternalLinks
                returnValue = "Grid FileLinks"
            ' Any unlisted view gets "", which disables layout saving, layout loading and
            ' selection restore for it.
            Case Else
                returnValue = ""
        End Select
        Return returnValue
    End Function

    ''' <summary>
    ''' Unlike GetLayoutName, this has no vtList or vtExternalLinks case, so both views fall to "".
    ''' </summary>
    Private Function GetVTLayoutName(ByVal ViewType As CBLCommon.enmViewTypes) As String
        Select Case ViewType
            Case enmViewTypes.vtAllCensuses
                Return "Virtual Tree All Censuses"
            Case enmViewTypes.vtSources
                Return "Virtual Tree Sources"
            Case enmViewTypes.vtDocuments
                Return "Virtual Tree Documents"
            Case enmViewTypes.vtResearch
                Return "Virtual Tree Researches"
            Case enmViewTypes.vtImages
                Return "Virtual Tree Images"
            Case enmViewTypes.vtPeople
                Return "Virtual Tree People"
            Case enmViewTypes.vtBusinesses
                Return "Virtual Tree Businesses"
            Case enmViewTypes.vtBuildings
                Return "Virtual Tree Buildings"
            Case enmViewTypes.vtCensusSubst
                Return "Virtual Tree Substitutes"
            Case enmViewTypes.vtFRCensuses
                Return "Virtual Tree French Censuses"
            Case enmViewTypes.vtGRCensuses
                Return "Virtual Tree Germany Censuses"
            Case enmViewTypes.vtNRWCensuses
                Return "Virtual Tree Norwegian Censuses"
            Case enmViewTypes.vtIRCensuses
                Return "Virtual Tree Irish Censuses"
            Case enmViewTypes.vtUKCensuses
                Return "Virtual Tree UK Censuses"
            Case enmViewTypes.vtCANCensuses
                Return "Virtual Tree Canadian Censuses"
            Case enmViewTypes.vtUSCensuses
                Return "Virtual Tree US Censuses"
            Case enmViewTypes.vtRepository
                Return "Virtual Tree Repositories"
            Case Else
                Return ""
        End Select
    End Function

#End Region

#Region "remembering/setting selected rows (grid view)"

    ''' <summary>
    ''' Reads the global MCommon.genmViewType rather than taking a parameter. Views not listed, such
    ''' as the census, document and research views, use "DocumentID".
    ''' </summary>
    Private Function GetIDColKey() As String
        Dim strKey As String = "DocumentID"
        Select Case MCommon.genmViewType
            Case enmViewTypes.vtBusinesses
                strKey = "ID"
            Case enmViewTypes.vtImages
                strKey = "PhotoFileID"
            Case enmViewTypes.vtPeople
                strKey = "PersonID"
            Case enmViewTypes.vtRepository
                strKey = "IDAR"
            Case enmViewTypes.vtSources
                strKey = "SourceID"
            ' An empty key makes grdMain_SelectionChanged return at once, so no selection is
            ' remembered for these views.
            Case enmViewTypes.vtExternalLinks, enmViewTypes.vtList
                strKey = ""
        End Select
        Return strKey
    End Function

    Private Sub grdMain_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.SelectionChanged
        Try
            Dim strKey As String = GetIDColKey()
            If String.IsNullOrEmpty(strKey) Then Exit Sub
            Dim strLayoutName As String = GetLayoutName(MCommon.genmViewType)
            ' Recording is suppressed while mblbIsBindingSet is true. Inside the parentheses, And
            ' evaluates all three operands without short-circuiting.
            If grdMain.SelectedItems.Count > 0 AndAlso (Not mblbIsBindingSet And grdMain.SelectedItems(0) IsNot Nothing And strLayoutName <> vbNullString) Then
                If mhtSelectedID.ContainsKey(strLayoutName) Then mhtSelectedID.Remove(strLayoutName)
                ' The value comes from GetRow, the current row, not from SelectedItems(0). For
                ' example, in the People view this stores that row's PersonID under "Grid People".
                mhtSelectedID.Add(strLayoutName, grdMain.GetRow.Cells.Item(strKey).Value)
            End If
        Catch ex As Exception
            ' Any exception is reported in a message box naming the failing method instead of
            ' being rethrown.
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing unless the grid is visible, the view has a grid key and at least one row is
    ''' loaded.
    ''' </summary>
    Private Sub LoadSelectedID(ByVal ViewType As CBLCommon.enmViewTypes)
        Dim strLayoutName As String = GetLayoutName(ViewType)
        If Not grdMain.Visible OrElse strLayoutName = vbNullString OrElse Not grdMain.RowCount > 0 Then Exit Sub

        If mhtSelectedID.ContainsKey(strLayoutName) Then
            ' The Images view compares the stored ID as a Double, while other views convert it
            ' with Convert.ToInt32, presumably to match each ID column's type.
            If MCommon.genmViewType = enmViewTypes.vtImages Then
                If grdMain.Find(CType(grdMain.RootTable.Columns(GetIDColKey), GridEXColumn), ConditionOperator.Equal, CType(Convert.ToDouble(mhtSelectedID.Item(strLayoutName)), Double), -1, 1) Then
                    ' Select runs only when Find succeeds; when the remembered ID is no longer
                    ' present, the grid position is left as it was.
                    grdMain.Select()
                End If
            Else
                If grdMain.Find(CType(grdMain.RootTable.Columns(GetIDColKey), GridEXColumn), ConditionOperator.Equal, CType(Convert.ToInt32(mhtSelectedID.Item(strLayoutName)), Integer), -1, 1) Then
                    grdMain.Select()
                End If
            End If
        Else
            ' When no ID has been remembered for this view, the grid moves to the first row.
            grdMain.MoveTo(0)
        End If
    End Sub

#End Region

End Class
