' Shows a modal dialog with a chosen media record: a scaled preview of its image file, the file's
' dates and size, and a two-column virtual tree of related data. ShowModal is the entry point and
' must be called once per instance, because it disposes the form when the dialog closes. It first
' calls BuildMedia, which queries the database and fills the Media root with nodes. It then binds
' Media as the tree's DataSource. The tree events GetChildren, GetCellData and GetChildPolicy read
' the MediaStruct nodes back on demand, and edits made in the tree are never written back.
#Region " Imports "
Imports System.Globalization
Imports Infralution.Controls.VirtualTree
#End Region

Public Class frmMediaInfo

#Region " Structures/Enums "
    ''' <summary>
    ''' Tags each tree node by kind. Detail is the first member, so a MediaStruct whose MClass is
    ''' never set counts as a Detail.
    ''' </summary>
    Public Enum MediaClass
        Detail
        Image
        Document
        ResearchLog
        Source
        Repository
        Root
    End Enum

    ''' <summary>
    ''' One tree node. FieldName feeds Column1 and FieldData feeds Column2. Details holds the child
    ''' nodes that GetChildren returns; an empty list makes the node a leaf.
    ''' </summary>
    Public Structure MediaStruct
        Dim MClass As MediaClass
        Dim Details As List(Of MediaStruct)       'Children
        Dim FieldName As String
        Dim FieldData As String
    End Structure
#End Region

#Region " Variables "
    ''' <summary>
    ''' Invisible root of the tree. It is filled by BuildMedia and handed to the tree as its
    ''' DataSource, so its Details become the top-level rows.
    ''' </summary>
    Private Media As New MediaStruct
#End Region

#Region " Show Modal "
    Friend Shadows Sub ShowModal(ByVal photoID As Integer, ByVal filepath As String)

        ' The widget creator is set before the DataSource is assigned, so every cell the tree
        ' builds uses CloozCellWidget.
        vtMediaInfo.CellWidgetCreator = AddressOf CloozCellWidgetCreator

        ' The current culture is used for the date pattern below, which gives the day without a
        ' leading zero, the abbreviated month name and a four-digit year.
        Dim ci As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture

        ' The tree data is built before the file labels are filled, so a database error surfaces
        ' before any preview is loaded.
        BuildMedia(photoID)

        If String.IsNullOrEmpty(filepath) = False Then
            lblFilePath.Text = filepath
            If IO.File.Exists(filepath) Then
                PictureShow(filepath)
                Dim photoFile As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(filepath)
                lblFileCreation.Text = photoFile.CreationTime.ToString("d MMM yyyy", ci)
                lblFileModified.Text = photoFile.LastWriteTime.ToString("d MMM yyyy", ci)
                lblFileSize.Text = photoFile.Length & " bytes"
            Else 'file not found?
                lblFileCreation.Text = "Unavailable"
                lblFileModified.Text = "Unavailable"
                lblFileSize.Text = "Unavailable"
            End If
        Else 'no file path specified
            lblFilePath.Text = "No Filename Specified."
            lblFileCreation.Text = "Unavailable"
            lblFileModified.Text = "Unavailable"
            lblFileSize.Text = "Unavailable"
        End If


        ' Layout is suspended while the data source is swapped so the tree lays out once, after
        ' binding.
        vtMediaInfo.SuspendLayout()
        vtMediaInfo.DataSource = Media
        vtMediaInfo.ResumeLayout()
        vtMediaInfo.PerformLayout()

        ' ShowDialog blocks until the form closes. Afterwards the preview image is released to
        ' free its file handle, and the form is disposed, so this instance cannot be shown again.
        Me.ShowDialog()
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        Me.Dispose()

    End Sub
#End Region

#Region " PictureShow "

    ''' <summary>
    ''' Loads the image and resizes PictureBox1 to keep the image's aspect ratio. The box's current
    ''' height (for tall images) or width (for wide or square images) stays fixed as the limit, and
    ''' the other side is scaled to match.
    ''' </summary>
    Public Sub PictureShow(ByVal FilePath As String)
        Try
            If PictureBox1 Is Nothing Then Exit Sub
            If String.IsNullOrEmpty(FilePath) Then Exit Sub
            If IO.File.Exists(FilePath) = False Then Exit Sub

            Dim newImage As System.Drawing.Image = System.Drawing.Image.FromFile(FilePath)
            Dim downsizer As Double
            ' Worked example: a 600×1200 image in a box 300 high gives downsizer 4, so the width
            ' becomes 150 and the client size becomes 150×300. A 1000×500 image in a box 250 wide
            ' also gives 4, so the height becomes 125. A square image takes the Else branch.
            If newImage.Height > newImage.Width Then
                'image is higher than it is wide
                downsizer = (newImage.Height / PictureBox1.Height)
                PictureBox1.Width = (newImage.Width / downsizer)
            Else
                'the image is wider than it is tall.
                downsizer = (newImage.Width / PictureBox1.Width)
                PictureBox1.Height = (newImage.Height / downsizer)
            End If
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
            ' The Double results are converted to Integer when assigned to Size. ClientSize is set
            ' again so the drawable area, not the outer bounds, matches the scaled image.
            PictureBox1.ClientSize = New System.Drawing.Size(newImage.Width / downsizer, newImage.Height / downsizer)
            PictureBox1.Image = newImage
        Catch ex As Exception
            ' The message names the failing method through TargetSite, then the path that could
            ' not be opened.
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                "Description: Can't open image file " & FilePath, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub
#End Region

#Region " Build Media"
    ''' <summary>
    ''' Fills Media from up to four queries that share one command object. The first reads the
    ''' tblPhotoFiles rows for photoID. The next three read links from tblDocPhotoLink to documents,
    ''' sources and repositories, keyed on the PhotoFileID of the last row read. The Finally block
    ''' closes the reader and disposes the command on every exit path, including the early Exit Sub.
    ''' </summary>
    Private Sub BuildMedia(ByVal photoID As Integer)
        Dim filePath As String = ""
        Dim sPhoto As New CBLDoc()
        Dim dic As New CBLDictionary
        Dim cmd As OleDb.OleDbCommand = gclsDAClooz.Connection.CreateCommand()
        filePath = "SELECT * FROM tblPhotoFiles WHERE PhotoID=?"
        cmd.CommandType = CommandType.Text
        cmd.CommandText = filePath
        ' OleDb binds ? placeholders by position, so the parameter name is only a label.
        cmd.Parameters.AddWithValue("@PhotoID", photoID)
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
        dr = cmd.ExecuteReader()

        'Start populating media
        'Media structure is:
        'Level 0
        'Level 1
        '   Image/Photo Number ID
        '   RA
        '   Level 2 - Resident Association Name
        'Level 1
        '   Document/Source #
        Dim temp As New MediaStruct
        Dim docType As CBLDoc.DocTypeEnum
        Dim photoFileID As Double
        Dim photoFile As String
        Dim docMonthID As Integer
        Dim description As String
        Dim docYear As String
        Dim i2 As New MediaStruct
        ' A new list replaces any earlier children, so Media holds only the nodes from this build.
        Media.Details = New List(Of MediaStruct)
        Media.MClass = MediaClass.Root
        temp.FieldName = ""
        While dr.Read()
            docType = CInt(dr("DocumentTypeID"))
            photoFileID = dr("PhotoFileID")
            ' IIf evaluates both branches, so each column is read either way. Only the chosen
            ' value is converted to the String target, which keeps DBNull from reaching the
            ' conversion.
            photoFile = IIf(IsDBNull(dr("PhotoFile")), "", dr("PhotoFile"))
            Dim docDay As String = IIf(IsDBNull(dr("Day")), "", dr("Day"))
            docYear = IIf(IsDBNull(dr("Year")), "", dr("Year"))
            docMonthID = IIf(IsDBNull(dr("MonthID")), 0, dr("MonthID"))
            description = IIf(IsDBNull(dr("Description")), "", dr("Description"))
            Select Case docType

                ' A sources-document row adds no node of its own. Its type stays in docType, which
                ' decides at the end of the loop whether the link queries run.
                Case CBLDoc.DocTypeEnum.dtSourcesDocument
                    temp.MClass = MediaClass.Document
                    temp.FieldName = ""
                    temp.FieldData = ""

                Case CBLDoc.DocTypeEnum.dtPhoto, _
                    CBLDoc.DocTypeEnum.dtMap, _
                    CBLDoc.DocTypeEnum.dtPhotoBus, _
                    CBLDoc.DocTypeEnum.dtMapBus

                    ' A new structure is made for each image row. Because MediaStruct is a value
                    ' type, Add stores a copy, and later changes to temp do not reach nodes
                    ' already added.
                    temp = New MediaStruct
                    temp.Details = New List(Of MediaStruct)
                    temp.FieldName = String.Format("ID: {0};Image #: {1}", photoFileID, photoFile)
                    temp.MClass = MediaClass.Image
                    temp.FieldData = String.Format("Image Type: {0}", DocNameStr(docType))

                    i2 = New MediaStruct
                    i2.MClass = MediaClass.Detail
                    i2.FieldName = "Event"
                    i2.FieldData = dic.GetDictString(dr("EventID"), CBLDictionary.DictionaryModesEnum.dmEvent)
                    i2.Details = New List(Of MediaStruct)
                    temp.Details.Add(i2)

                    i2 = New MediaStruct
                    i2.MClass = MediaClass.Detail
                    i2.FieldName = "Date"
                    ' Day, month name and year are joined with single spaces. Trim drops the
                    ' leading space when the day is empty, but a gap in the middle stays.
                    i2.FieldData = String.Format("{0} {1} {2}", docDay, GetMonthName(docMonthID), docYear).Trim
                    i2.Details = New List(Of MediaStruct)
                    temp.Details.Add(i2)

                    i2 = New MediaStruct
                    i2.MClass = MediaClass.Detail
                    i2.FieldName = "Subject"
                    i2.FieldData = dic.GetDictString(dr("SubjectID"), CBLDictionary.DictionaryModesEnum.dmSubject)
                    i2.Details = New List(Of MediaStruct)
                    temp.Details.Add(i2)

                    i2 = New MediaStruct
                    i2.MClass = MediaClass.Detail
                    i2.FieldName = "Description"
                    i2.FieldData = description.Trim
                    i2.Details = New List(Of MediaStruct)
                    temp.Details.Add(i2)


                Case Else
                    ' Clearing FieldName only changes the local copy, so the row is skipped by the
                    ' check below.
                    temp.FieldName = ""
            End Select
            ' Sources-document rows and rows of an unlisted type clear FieldName, so they add no
            ' node here. The check only skips temp while FieldName is empty.
            If String.IsNullOrEmpty(temp.FieldName) = False Then Media.Details.Add(temp)
        End While
        dr.Close()

        ' docType and photoFileID hold the values from the last row read. The link queries run
        ' only when that last row is a sources document; otherwise the sub exits here, and the
        ' Finally block still runs.
        If docType <> CBLDoc.DocTypeEnum.dtSourcesDocument Then Exit Sub

        'Grab links to Documents - Top Level
        filePath = "SELECT * FROM tblDocPhotoLink LEFT JOIN tblDocuments ON tblDocPhotoLink.RefID=tblDocuments.DocumentID WHERE (PhotoFileID=? AND RefType=1)"
        cmd.CommandType = CommandType.Text
        cmd.CommandText = filePath
        ' The parameters are cleared before reuse, because positional binding would otherwise give
        ' the new query two values.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@PhotoFileID", photoFileID)
        dr = cmd.ExecuteReader()
        'Media structure is: -- Under document/source area
        'Level 0
        'Level 1
        '   Document Type and ID #
        '   Level 2 - People using each document
        'Level 1
        '   Document/Source #
        Dim SearchObjective As String
        Dim TimePeriod As String
        Dim personalFile As String
        While dr.Read()
            docType = CInt(dr("DocumentTypeID"))
            SearchObjective = IIf(IsDBNull(dr("Search Objective")), "", dr("Search Objective"))
            docYear = IIf(IsDBNull(dr("Year")), "", dr("Year"))
            TimePeriod = IIf(IsDBNull(dr("ED")), "", dr("ED"))
            ' Both joined tables are selected with *, so the link table's Description is read by
            ' its table-qualified name.
            description = IIf(IsDBNull(dr("tblDocPhotoLink.Description")), "", dr("tblDocPhotoLink.Description"))
            personalFile = IIf(IsDBNull(dr("PersonalFileID")), "", dr("PersonalFileID"))
            Select Case docType
                Case CBLDoc.DocTypeEnum.dtResearch
                    temp = New MediaStruct
                    temp.Details = New List(Of MediaStruct)
                    ' A research-log row becomes a node labelled with its DocumentID. Its two
                    ' detail children hold the trimmed search objective and time period.
                    temp.FieldName = String.Format("Log ID: {0}", CInt(dr("DocumentID")))
                    temp.MClass = MediaClass.ResearchLog
                    temp.FieldData = "Research Log"

                    i2 = New MediaStruct
                    i2.MClass = MediaClass.Detail
                    i2.FieldName = "Search Objective"
                    i2.FieldData = SearchObjective.Trim
                    i2.Details = New List(Of MediaStruct)
                    temp.Details.Add(i2)

                    ' MClass is left at its default here, which is Detail.
                    i2 = New MediaStruct
                    i2.FieldName = "Time Period"
                    i2.FieldData = TimePeriod.Trim
                    i2.Details = New List(Of MediaStruct)
                    temp.Details.Add(i2)

                Case Else
                    temp = New MediaStruct
                    temp.Details = New List(Of MediaStruct)
                    ' The node label shows the DocumentID and the personal file ID (empty if
                    ' null). The data column shows the year followed by the type name.
                    temp.FieldName = String.Format("Doc ID: {0}; ({1})", CInt(dr("DocumentID")), personalFile)
                    temp.MClass = MediaClass.Document
                    temp.FieldData = String.Format("Document Type: {0} {1}", docYear, DocNameStr(docType))

                    ' The location is described to BuildDocLocation through a CommonLocs filled
                    ' with this row's IDs and fixed labels. District and village are given ID 0.
                    ' The area and indent lists are passed in empty and are not read again here.
                    Dim newLoc As New CommonLocs
                    Dim area As New ArrayList
                    Dim indent As New ArrayList
                    i2 = New MediaStruct
                    i2.MClass = MediaClass.Detail
                    i2.FieldName = "Location"

                    'These are fake - not available as a container
                    newLoc.CityID = dr("CityID")            '//Must access using IDs only
                    newLoc.CityDesc = "Town"
                    newLoc.CountryID = dr("CountryID")
                    newLoc.CountryDesc = "Country"
                    newLoc.CountyID = dr("CountyID")
                    newLoc.CountyDesc = "County"
                    newLoc.DistrictID = 0
                    newLoc.DistrictDesc = "District"
                    newLoc.ParishID = dr("ParishID")
                    newLoc.ParishDesc = "Parish"
                    newLoc.StateID = dr("StateID")
                    newLoc.StateDesc = "State"
                    newLoc.TownshipID = dr("TownshipID")
                    newLoc.TownshipDesc = "Township"
                    newLoc.VillageID = 0
                    newLoc.VillageDesc = "Village"

                    i2.FieldData = BuildDocLocation(newLoc, area, indent, docType)
                    i2.Details = New List(Of MediaStruct)
                    temp.Details.Add(i2)

                    i2 = New MediaStruct
                    i2.MClass = MediaClass.Detail
                    i2.FieldName = "Description"
                    i2.FieldData = description.Trim
                    i2.Details = New List(Of MediaStruct)
                    temp.Details.Add(i2)

            End Select
            Media.Details.Add(temp)
        End While
        dr.Close()


        'Grab links to Sources - Top Level
        filePath = "SELECT * FROM tblDocPhotoLink LEFT JOIN tblSource ON tblDocPhotoLink.RefID=tblSource.SourceID WHERE (PhotoFileID=? AND RefType=2)"
        cmd.CommandType = CommandType.Text
        cmd.CommandText = filePath
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@PhotoFileID", photoFileID)
        dr = cmd.ExecuteReader()
        'Media structure is: -- Under document/source area
        'Level 0
        'Level 1
        '   Source Type and ID #
        '   Level 2 - People using each source
        'Level 1
        '   Document/Source #
        Dim sourceTitle As String
        Dim sourceLabel As String
        While dr.Read()
            docType = CInt(dr("DocumentTypeID"))
            sourceTitle = IIf(IsDBNull(dr("SourceTitle")), "", dr("SourceTitle"))
            sourceLabel = IIf(IsDBNull(dr("SourceLabel")), "", dr("SourceLabel"))
            Dim i3 As New MediaStruct
            temp = New MediaStruct
            temp.Details = New List(Of MediaStruct)
            ' For sources, the label shows the SourceID and type name. FieldData prefers
            ' SourceLabel and falls back to SourceTitle when the label is empty; for example,
            ' label "" and title "X" give "X".
            temp.FieldName = String.Format("ID: {0}; ({1})", dr("SourceID"), DocNameStr(docType))
            temp.MClass = MediaClass.Source
            temp.FieldData = String.Format("{0}", sourceLabel)
            If String.IsNullOrEmpty(temp.FieldData) Then temp.FieldData = String.Format("{0}", sourceTitle)

            i3.MClass = MediaClass.Detail
            i3.FieldName = "Title"
            i3.FieldData = sourceTitle.Trim
            i3.Details = New List(Of MediaStruct)
            temp.Details.Add(i3)

            i3 = New MediaStruct
            i3.MClass = MediaClass.Detail
            i3.FieldName = "Author"
            ' The author text is looked up from ArticleAuthorID in the name dictionary.
            i3.FieldData = dic.GetDictString(dr("ArticleAuthorID"), CBLDictionary.DictionaryModesEnum.dmName)
            i3.Details = New List(Of MediaStruct)
            temp.Details.Add(i3)

            Media.Details.Add(temp)

        End While
        dr.Close()


        'Grab links to Repositories - Lower level
        filePath = "SELECT * FROM tblDocPhotoLink LEFT JOIN tblAR ON tblDocPhotoLink.RefID=tblAR.IDAR WHERE (PhotoFileID=? AND RefType=3)"
        cmd.CommandType = CommandType.Text
        cmd.CommandText = filePath
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@PhotoFileID", photoFileID)
        dr = cmd.ExecuteReader()
        Dim AddrName As String
        'Media structure is:
        'Level 0
        'Level 1
        '   RA Branch Name of Repository
        While dr.Read()
            ' Each repository link becomes a childless top-level node that shows the address name.
            AddrName = IIf(IsDBNull(dr("AddrName")), "", dr("AddrName"))
            temp = New MediaStruct
            temp.Details = New List(Of MediaStruct)
            temp.FieldName = "Repository"
            temp.MClass = MediaClass.Image
            temp.FieldData = AddrName
            Media.Details.Add(temp)
        End While
        dr.Close()
        Finally
            ' This runs on success, on exception and on the early Exit Sub, so the last reader
            ' opened is always closed.
            If dr IsNot Nothing Then dr.Close()
            cmd.Dispose()
        End Try

    End Sub
#End Region

#Region " Repository Tree Events "

    ''' <summary>
    ''' Collapsing or expanding a row also selects it, so the highlight follows the row the user
    ''' last toggled.
    ''' </summary>
    Private Sub vtRepos_RowCollapse(ByVal sender As Object, ByVal e As RowEventArgs) Handles vtMediaInfo.RowCollapse
        If e.Row Is Nothing Then
            Exit Sub
        Else
            vtMediaInfo.SelectedRow = e.Row
        End If
    End Sub

    Private Sub vtRepos_RowExpand(ByVal sender As Object, ByVal e As RowEventArgs) Handles vtMediaInfo.RowExpand
        If e.Row Is Nothing Then
            Exit Sub
        Else
            vtMediaInfo.SelectedRow = e.Row
        End If
    End Sub

    ''' <summary>
    ''' Supplies the children of a node lazily, copying its Details into an ArrayList. Returning
    ''' Nothing when there are none lets the tree treat the node as a leaf with no expand button.
    ''' </summary>
    Private Sub vtMedia_GetChildren(ByVal sender As Object, ByVal e As GetChildrenEventArgs) Handles vtMediaInfo.GetChildren
        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub

        'This sub provides the children for a parent in the treeview using the virtual tree structure.
        Dim record As MediaStruct

        'get the child of the record selected - if there are any
        record = CType(e.Row.Item, MediaStruct)

        Dim iList As New ArrayList
        Dim indent As Integer = 0

        Try
            ' An exception here, such as a node whose Details is Nothing, is reported in a message
            ' box. iList then stays empty and the row shows no children.
            If record.Details.Count > 0 Then
                For indent = 0 To (record.Details.Count - 1)
                    iList.Add(record.Details(indent))
                Next
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Building media virtual tree: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

        If iList.Count > 0 Then
            e.Children = iList
        Else
            e.Children = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Column1 shows FieldName and Column2 shows FieldData. Any other column gets no value.
    ''' </summary>
    Private Sub vtMedia_GetCellData(ByVal sender As Object, ByVal e As GetCellDataEventArgs) Handles vtMediaInfo.GetCellData
        Dim rowRecord As MediaStruct
        Dim colName As String
        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub
        rowRecord = CType(e.Row.Item, MediaStruct)
        colName = e.Column.Name

        Try
            Select Case colName
                Case "Column1"
                    e.CellData.Value = rowRecord.FieldName
                Case "Column2"
                    e.CellData.Value = rowRecord.FieldData
            End Select
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Retrieving event data: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Every row gets the Normal policy, so whether a row can expand depends only on what
    ''' GetChildren returns.
    ''' </summary>
    Private Sub vtMedia_GetChildPolicy(ByVal sender As Object, ByVal e As GetChildPolicyEventArgs) Handles vtMediaInfo.GetChildPolicy
        Dim rowRecord As MediaStruct

        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub

        rowRecord = CType(e.Row.Item, MediaStruct)

        e.ChildPolicy = RowChildPolicy.Normal

    End Sub

    ''' <summary>
    ''' Edits in Column1 and Column2 are accepted by the tree but not written to any record. An edit
    ''' in any other column only produces a warning.
    ''' </summary>
    Private Sub vtMedia_SetCellValue(ByVal sender As Object, ByVal e As SetCellValueEventArgs) Handles vtMediaInfo.SetCellValue
        Dim rowRecord As cMediaTreeRecord
        Dim mediaColumn As Infralution.Controls.VirtualTree.Column

        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then
            Exit Sub
        End If

        rowRecord = CType(e.Row.Item, cMediaTreeRecord)
        mediaColumn = e.Column

        ' Get the data from the cell editor and update the underlying data as appropriate
        Select Case mediaColumn.Name

            Case "Column1", "Column2"
                Exit Select
            Case Else
                MessageBox.Show("Virtual Tree reported change in undetermined column.", "Data Edit Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select

    End Sub

    ''' <summary>
    ''' Called by the tree for each cell it shows, creating a new CloozCellWidget for that row and
    ''' column.
    ''' </summary>
    Public Function CloozCellWidgetCreator(ByVal arowWidget As Infralution.Controls.VirtualTree.RowWidget, ByVal acolumn As Infralution.Controls.VirtualTree.Column) As Infralution.Controls.VirtualTree.CellWidget
        Dim mWidget As Infralution.Controls.VirtualTree.CellWidget = New CloozCellWidget(arowWidget, acolumn)
        Return mWidget
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Opens the full image only when the label holds a real path. The "No Filename" prefix
        ' matches the text ShowModal writes when no path was given.
        If String.IsNullOrEmpty(lblFilePath.Text) = False AndAlso lblFilePath.Text.StartsWith("No Filename") = False Then DisplayImage(lblFilePath.Text)
    End Sub

#End Region


End Class
