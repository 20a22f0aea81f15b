Imports System.IO
Imports Devart.Data.SQLite
Imports Infralution.Controls.VirtualTree
Imports System.ComponentModel

Public Class frmMediaFixer
  Private _TotalFiles As Integer = 0
  Private _MissingFiles As Integer = 0
  Public Enum ToolDisplayMode As Integer
    All = 1
    Missing = 2
  End Enum
  Private _DisplayMode As ToolDisplayMode
  Private _bAutoCheck As Boolean = True

  Private _MediaItems As cMediaTreeRecord

  Private _fileCheckCount As Integer = 0
  Private _progressUpdateCycle As Integer
  Private _SearchFolder As String
  Private _StopSearch As Boolean
#Region " FORM METHODS "
  ''' <summary>
  ''' Builds and binds the media tree before showing the form modally, with the wait cursor during
  ''' the load.
  ''' </summary>
  Public Sub ShowModal()
    Me.Cursor = Cursors.WaitCursor

    '' TEMPORARY - design changes
    vtMedia.CellWidgetCreator = AddressOf CloozCellWidgetCreator

    '' default to showing all media
    _DisplayMode = ToolDisplayMode.All
    If _DisplayMode = ToolDisplayMode.All Then
      ' If this changes the checked state, the CheckedChanged handler runs and rebuilds and binds
      ' the tree as well.
      radioShowAll.Checked = True
    Else
      radioShowMissing.Checked = True
    End If
    chkAutoCheck.Checked = _bAutoCheck

    BuildTree()

    vtMedia.SuspendLayout()
    vtMedia.DataSource = _MediaItems
    vtMedia.ResumeLayout()
    vtMedia.PerformLayout()

    Me.Cursor = Cursors.Default

    ' Load runs inside ShowDialog, after the tree is bound, so the saved settings override the
    ' check box set above and ExpandAll has rows to expand.
    ShowDialog()
  End Sub

  Private Sub BuildTree()
    '' 1. clear out old data if exists 
    '' 2. load data from database
    '' 3. load up data into media tree
    RebuildMediaTree()

    labelUsedTotal.Text = _TotalFiles.ToString
    labelNotFoundTotal.Text = _MissingFiles.ToString
  End Sub
  ''' <summary>
  ''' Reloads all media rows from the database into a new root record and recounts total and missing
  ''' files.
  ''' </summary>
  Private Sub RebuildMediaTree()
    Dim sSQLCmd As String = ""

    Dim rdr As OleDb.OleDbDataReader
    Dim photoID As Integer
    Dim photoFileId As Double
    Dim FileName As String
    Dim filetype As String
    Dim bfExists As Boolean

    '' set up the query
    sSQLCmd = String.Format("SELECT PhotoID, PhotoFileID, File, FileType " & _
                            "FROM tblPhotoFiles " & _
                            "ORDER BY File")

    '' run db query
    With gclsDAClooz
      .mcomCommand.Parameters.Clear()
      .mcomCommand.CommandType = CommandType.Text
      .mcomCommand.Connection = .Connection
      .mcomCommand.CommandText = sSQLCmd
      rdr = .mcomCommand.ExecuteReader()
    End With

    '' loop thru data and load into media tree control
    _MissingFiles = 0 : _TotalFiles = 0

    '' set data source to new media tree
    _MediaItems = New cMediaTreeRecord(0, 0, 0, cMediaTreeRecord.MTRecType.Folder, "My Computer", "My Computer", "My Computer", True)

    Do While rdr.Read()
      photoID = CType(rdr("PhotoID"), Integer)
      photoFileId = CDbl(rdr("PhotoFileID"))
      If IsDBNull(rdr("File")) Then FileName = "" Else FileName = CStr(rdr("File"))
      If IsDBNull(rdr("FileType")) Then filetype = "" Else filetype = CStr(rdr("FileType"))

      '' convert file type from database
      If String.IsNullOrEmpty(filetype) Then filetype = ""

      '' make sure it isn't a website, check for file existence
      If filetype = "Website" Then
        '' exclude this guy
      Else
        If String.IsNullOrEmpty(FileName) Then
          ' This exact text is compared in btnFind_Click, so change both together. File.Exists is
          ' false for it, so an unnamed entry is always counted as missing.
          FileName = "!FILE NOT NAMED IN DATABASE!"
        End If
        If FileName.ToLower.StartsWith("http") Then
          '' don't show these
          Continue Do
        End If
        bfExists = File.Exists(FileName)

        '' always increment total files, missing files only when the file doesn't exist
        _TotalFiles += 1
        ' Totals count every local file whatever the display mode; the mode only decides which
        ' records are inserted into the tree.
        If bfExists = False Then
          _MissingFiles += 1
        End If

        '' if we can pass this media file on to the _MediaItems
        If _DisplayMode = ToolDisplayMode.All Then
          ''  if we are looking at All media, all media go thru
          _MediaItems.InsertTree(photoID, photoFileId, FileName, bfExists)
        Else
          ''  if we are just looking at missing media, then only non-existent files go thru
          If bfExists = False Then
            _MediaItems.InsertTree(photoID, photoFileId, FileName, bfExists)
          End If
        End If

      End If
    Loop
    rdr.Close()

  End Sub

#End Region '  END OF FORM
#Region " FORM FUNCTIONALITY "
  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub
  Private Sub btnRetestLocations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetestLocations.Click
    ' re-run the missing media list
    vtMedia.DataSource = Nothing
    RebuildMediaTree()
    vtMedia.DataSource = _MediaItems
    vtMedia.UpdateRows()

    ' update the labels
    labelNotFoundTotal.Text = _MissingFiles.ToString
    If chkAlwaysExpand.Checked Then
      ExpandAll()
    End If
  End Sub
  Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnLocate.Click, BrowseToFileLocationToolStripMenuItem.Click
    Dim currentrec As cMediaTreeRecord
    currentrec = CType(vtMedia.SelectedRow.Item, cMediaTreeRecord)
    If currentrec.LocType = cMediaTreeRecord.MTRecType.Folder Then
      '' do nothing
    Else
      ' Use ofd1.FileName to populate the OpenFileDialog object with
      ' the value of FileName stored in the database for this file type.
      If currentrec.FName = "!FILE NOT NAMED IN DATABASE!" Then
        OpenFileDialog1.FileName = ""
      Else
        OpenFileDialog1.FileName = currentrec.FName
      End If

      ' Get the folder where the file is located for use below.
      ' If no directory exists, set it to the default for system pictures.
      Dim strDirectoryName As String = Path.GetDirectoryName(currentrec.FilePath)
      If My.Computer.FileSystem.DirectoryExists(strDirectoryName) Then
        OpenFileDialog1.InitialDirectory = strDirectoryName
      Else
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
      End If

      If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
        Dim selectedFilename As String = OpenFileDialog1.FileName
        Dim newfilepath As String = currentrec.FilePath
        Dim newfilename As String = Path.GetFileName(selectedFilename)

        Dim bExists As Boolean = False
        Dim oldphotoid As Integer = 0
        Dim oldphotofileid As Double = 0
        ' A different file name needs confirmation; answering No leaves the tree and database
        ' untouched.
        If newfilename <> currentrec.FName Then
          If MessageBox.Show(String.Format("The new filename ({0}) is different" & vbCrLf & "from the original ({1})." & vbCrLf & vbCrLf & _
                      "Is this correct?", newfilename, currentrec.FName), "Different filename selected", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
          End If
        End If

        oldphotoid = currentrec.PhotoID
        oldphotofileid = currentrec.PhotoFileID
        Dim oldexists As Boolean = currentrec.Exists

        ' The old record is cleared and a new one inserted under the new path, so the file moves
        ' to the folder that holds it now.
        currentrec.ClearPath()
        currentrec = Nothing

        '' check to see if updated file is missing or found
        bExists = File.Exists(selectedFilename)
        If bExists AndAlso Not oldexists Then
          ' The missing count drops only when the chosen file exists and the old one was missing.
          _MissingFiles -= 1
        End If

        '' create a new entry in tree for newly inserted file
        _MediaItems.InsertTree(oldphotoid, oldphotofileid, selectedFilename, bExists)

        '' update database
        Dim com As Data.OleDb.OleDbCommand = gclsDAClooz.Connection.CreateCommand
        ' The update is keyed on PhotoID, the table's primary key, so only this file row changes.
        com.CommandText = "UPDATE tblPhotoFiles SET [File] = ? WHERE PhotoID = ?"
        com.Parameters.AddWithValue("@File", selectedFilename)
        com.Parameters.AddWithValue("@PhotoID", oldphotoid)
        com.ExecuteNonQuery()

        ' Clearing and resetting DataSource makes the tree rebind to the changed record tree.
        vtMedia.DataSource = Nothing
        vtMedia.DataSource = _MediaItems
        vtMedia.UpdateRows()

        labelNotFoundTotal.Text = _MissingFiles.ToString
      End If
    End If
  End Sub

  Private Sub tsbtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnSearch.Click
    '' Get the name of the folder to search for files.
    Dim dataOutput As DialogResult = FolderBrowserDialog1.ShowDialog()
    If dataOutput = Windows.Forms.DialogResult.OK Then
      ' grab the filename from the dialog box
      Dim filename As String = FolderBrowserDialog1.SelectedPath

      UiProgressBar1.Enabled = True
      ' The maximum is the missing count because only records with Exists false are counted during
      ' the search.
      UiProgressBar1.Maximum = _MissingFiles
      UiProgressBar1.Value = 0
      _fileCheckCount = 0
      _progressUpdateCycle = 0

      ' The system's folder separator is appended so the search path ends with one.
      _SearchFolder = filename & IO.Path.DirectorySeparatorChar

      '' make progress bar visible to show off total progress
      UiProgressBar1.Visible = True

      '' allow stop search button to work
      btnStopSearch.Enabled = True
      btnStopSearch.Visible = True

      '' start up a background search worker (see bgWorker's method includes)
      bgMediaSearchWorker.RunWorkerAsync()
      btnRetestLocations.Enabled = False
      tsbtnSearch.Enabled = False
      tsbtnLocate.Enabled = False
      tsbtnMoreInfo.Enabled = False
      tsbtnRemoveFile.Enabled = False
      ContextMenuStrip1.Enabled = False

      radioShowAll.Enabled = False
      radioShowMissing.Enabled = False
      chkAutoCheck.Enabled = False
      ' FormClosing treats a disabled Close button as "search running", so it must stay disabled
      ' until RunWorkerCompleted turns it back on.
      btnClose.Enabled = False
    End If
  End Sub
  Private Sub btnMoreInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetMoreInfoOnThisFileToolStripMenuItem.Click, tsbtnMoreInfo.Click
    Dim currentrec As cMediaTreeRecord = CType(vtMedia.SelectedRow.Item, cMediaTreeRecord)
    If currentrec.LocType = cMediaTreeRecord.MTRecType.Folder Then
      '' do nothing
    Else
      Try
        Dim frm As frmMediaInfo = New frmMediaInfo
        frm.ShowModal(currentrec.PhotoID, currentrec.FilePath)
      Catch ex As Exception
        MsgBox("Project Name: CLOOZ." & vbCrLf _
          & "Collecting image information: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
          & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
      End Try
    End If
  End Sub
#Region " DELETE FILE (change about 0.7 added photofileid delete) "
  Private Sub btnDeleteFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveThisFileFromCloozToolStripMenuItem.Click, tsbtnRemoveFile.Click
    Dim photofileid As Integer
    Dim currentrec As cMediaTreeRecord

    currentrec = CType(vtMedia.SelectedRow.Item, cMediaTreeRecord)
    If currentrec.LocType = cMediaTreeRecord.MTRecType.Folder Then
      '' do nothing
    Else
      ' Removal is by PhotoFileID; the tree is then reloaded from the database rather than edited
      ' in place.
      photofileid = CInt(currentrec.PhotoFileID)

      '' remove the media record from the database
      MDelete.DeleteImageByID(photofileid)

      '' rebuild the tree
      vtMedia.DataSource = Nothing
      RebuildMediaTree()

      vtMedia.DataSource = _MediaItems
      vtMedia.UpdateRows()

      '' update labels
      labelUsedTotal.Text = _TotalFiles.ToString
      labelNotFoundTotal.Text = _MissingFiles.ToString
    End If
  End Sub
#End Region ' DELETE FILE
#Region " expand / collapse "
  Private Sub ExpandAllFoldersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpandAllFoldersToolStripMenuItem.Click, btnExpandAll.Click
    vtMedia.RootRow.ExpandChildren(True)
  End Sub
  Private Sub CollapseAllFoldersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollapseAllFoldersToolStripMenuItem.Click, btnCollapseAll.Click
    '' collapse what is expanded
    vtMedia.DataSource = Nothing
    ' Rebinding drops all expansion state, which is how collapse-all works.
    vtMedia.DataSource = _MediaItems
    vtMedia.UpdateRows()
  End Sub
#End Region 'expand / collapse
#Region " display selection "
  Private Sub radioShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioShowAll.CheckedChanged

    '' Set the tool display mode.
    If radioShowAll.Checked = True Then
      _DisplayMode = ToolDisplayMode.All
    Else
      _DisplayMode = ToolDisplayMode.Missing
    End If

    vtMedia.DataSource = Nothing

    RebuildMediaTree() ' Will drop non-missing files if opted not to display them.
    vtMedia.DataSource = _MediaItems
    vtMedia.UpdateRows()

    ' Update the labels.
    labelNotFoundTotal.Text = _MissingFiles.ToString

    If chkAlwaysExpand.Checked Then
      ExpandAll()
    End If
  End Sub

  Private Sub radioShowMissing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioShowMissing.CheckedChanged

    '' Set the tool display mode.
    If radioShowMissing.Checked = True Then
      _DisplayMode = ToolDisplayMode.Missing
    Else
      _DisplayMode = ToolDisplayMode.All
    End If

    vtMedia.DataSource = Nothing
    RebuildMediaTree() ' Will drop non-missing files if opted not to display them.
    vtMedia.DataSource = _MediaItems
    vtMedia.UpdateRows()

    ' Update the labels.
    labelNotFoundTotal.Text = _MissingFiles.ToString

    If chkAlwaysExpand.Checked Then
      ExpandAll()
    End If
  End Sub
  Private Sub chkAutoCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoCheck.CheckedChanged
    _bAutoCheck = chkAutoCheck.Checked
  End Sub
#End Region ' display selection
#Region " MEDIA & EXISTING "
  '' creates the custom cell widget for the media virtual tree
  Public Function CloozCellWidgetCreator(ByVal arowWidget As RowWidget, ByVal acolumn As Column) As CellWidget
    Return New CloozCellWidget(arowWidget, acolumn)
  End Function
#End Region
#Region " background worker code "

  Private Sub vtMedia_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vtMedia.SelectionChanged
    ' Also called directly from RunWorkerCompleted, when there may be no selection.
    If vtMedia Is Nothing OrElse vtMedia.SelectedRow Is Nothing Then Exit Sub

    '' disable/enable tool strip in form when selected media changes
    Dim currentrec As cMediaTreeRecord = CType(vtMedia.SelectedRow.Item, cMediaTreeRecord)
    If currentrec.LocType = cMediaTreeRecord.MTRecType.File Then
      tsbtnMoreInfo.Enabled = True
      tsbtnRemoveFile.Enabled = True
      tsbtnLocate.Enabled = True
    Else
      tsbtnMoreInfo.Enabled = False
      tsbtnRemoveFile.Enabled = False
      tsbtnLocate.Enabled = False
    End If
  End Sub
  ''' <summary>
  ''' Returns the full path of the first file matching filename in sDir, or an empty string when
  ''' none is found or the search is stopped.
  ''' </summary>
  Friend Function DirSearch(ByVal sDir As String, ByVal filename As String) As String
    Dim d As String
    Dim af As String
    Dim foundily As String
    Try
      ' Recurse into subfolders only when the subfolder option is on; otherwise only the chosen
      ' folder itself is searched.
      If _bAutoCheck Then
        ' The stored file name is used as the GetFiles search pattern, so wildcard characters in
        ' it act as wildcards. Only the first match is returned.
        For Each af In Directory.GetFiles(sDir, filename)
          Console.WriteLine("File FOUND:  " & af)
          Return af
        Next
        ' do subfolders 
        For Each d In Directory.GetDirectories(sDir)
          foundily = DirSearch(d, filename)
          If Not String.IsNullOrEmpty(foundily) Then
            Return foundily
          End If
          '' check to see if need to stop
          If bgMediaSearchWorker.CancellationPending Then
            ' DoWork turns this flag into e.Cancel once the whole search has unwound.
            _StopSearch = True
            Return ""
          End If
        Next
      Else
        For Each af In Directory.GetFiles(sDir, filename)
          Return af
        Next
        If Not String.IsNullOrEmpty(foundily) Then
          Return foundily
        End If
      End If

    Catch excpt As System.Exception
    End Try
    ' An exception anywhere in this folder also ends the search of its remaining subfolders, and
    ' the result is treated as not found.
    Return ""
  End Function
  Private Delegate Sub RelinkFoundDelegate(ByVal currentrec As cMediaTreeRecord, ByVal newfilepath As String)
  Private Sub RelinkFoundRecord(ByVal currentrec As cMediaTreeRecord, ByVal newfilepath As String)
    currentrec.ClearPath()

    '' create a new entry in tree for newly inserted file
    currentrec.Exists = True ' since we already said so..
    _MediaItems.InsertTree(currentrec.PhotoID, currentrec.PhotoFileID, newfilepath, currentrec.Exists)
    _MissingFiles -= 1
  End Sub
  ''' <summary>
  ''' Walks the tree depth first. File records that are missing are searched for in sDIR; folder
  ''' records recurse into their children.
  ''' </summary>
  Friend Sub MatchSearch(ByVal sDIR As String, ByRef currentrec As cMediaTreeRecord)
    ' current record could be a single media file or it could be a folder

    Dim newfilepath As String = ""
    '' subfolders search

    Dim bf_exists As Boolean
    Dim index As Integer

    If currentrec.LocType = cMediaTreeRecord.MTRecType.File Then
      bf_exists = currentrec.Exists
      If bf_exists = False Then
        '' search for folder
        '' If we found a match, then insert a new node representing this new media record

        newfilepath = DirSearch(sDIR, currentrec.FName)

        '' as we go through the tree, update the progress bar
        _progressUpdateCycle += 1
        _fileCheckCount += 1
        ' Progress is reported once every 50 searched files, and the value sent is the running
        ' file count, not a percentage. With 120 missing files the bar is set at 50 and 100, then
        ' hidden on completion.
        If _progressUpdateCycle >= 50 Then
          bgMediaSearchWorker.ReportProgress(_fileCheckCount)
          _progressUpdateCycle = 0
        End If

        ''  let pending messages be processed
        If Not Me.InvokeRequired Then Application.DoEvents()

        If Not String.IsNullOrEmpty(newfilepath) Then
          '' FOUND MEDIA
          Me.Invoke(New RelinkFoundDelegate(AddressOf RelinkFoundRecord), currentrec, newfilepath)

          '' update database
          Dim com As Data.OleDb.OleDbCommand = gclsDAClooz.Connection.CreateCommand
          ' Same PhotoID-keyed update as a manual relink, so only this file row gets the found path.
          com.CommandText = "UPDATE tblPhotoFiles SET [File] = ? WHERE PhotoID = ?"
          com.Parameters.AddWithValue("@File", newfilepath)
          com.Parameters.AddWithValue("@PhotoID", currentrec.PhotoID)
          com.ExecuteNonQuery()
        End If
      End If '' end of file exists check
    Else
      '' try to search nested folders
      For index = currentrec.FolderList.Count() - 1 To 0 Step -1

        '' if the user has pressed the stop search button, exit everything
        If bgMediaSearchWorker.CancellationPending Then
          _StopSearch = True
          Exit For
        End If

        Dim childrec As cMediaTreeRecord = currentrec.FolderList.Item(index)
        MatchSearch(sDIR, childrec)

        ' keep the window responsive
        If Not Me.InvokeRequired Then Application.DoEvents()
      Next index
    End If
  End Sub

  Private Sub vtRepos_RowCollapse(ByVal sender As System.Object, ByVal e As Infralution.Controls.VirtualTree.RowEventArgs) Handles vtMedia.RowCollapse
    ' Suggestion that this handler, with the corresponding handler for RowExpand,
    ' might fix bug that throws error if user expands/collapses record before the list is "settled."
    If e.Row Is Nothing Then Exit Sub
    vtMedia.SelectedRow = e.Row
  End Sub
  Private Sub vtRepos_RowExpand(ByVal sender As System.Object, ByVal e As Infralution.Controls.VirtualTree.RowEventArgs) Handles vtMedia.RowExpand
    If e.Row Is Nothing Then Exit Sub
    vtMedia.SelectedRow = e.Row
  End Sub
  Private Sub vtMedia_GetChildren(ByVal sender As System.Object, ByVal e As Infralution.Controls.VirtualTree.GetChildrenEventArgs) Handles vtMedia.GetChildren
    '' get row objects, 
    If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub

    Dim currentrec As cMediaTreeRecord
    currentrec = CType(e.Row.Item, cMediaTreeRecord)

    Dim folderlist As ArrayList = New ArrayList
    Dim index As Integer
    Dim currentcount As Integer
    Dim neworphan As cMediaTreeRecord
    Dim levelchange As Integer = currentrec.Level

    Try
      index = 0
      currentcount = 0

      '' create folder list
      If currentrec.FolderCount > 0 Then
        ' The upper bound is inclusive, so GetIndex is also asked for index FolderCount; Nothing
        ' results are skipped.
        For currentcount = 0 To currentrec.FolderCount
          neworphan = currentrec.GetIndex(currentcount)
          If Not neworphan Is Nothing Then folderlist.Add(neworphan)
        Next currentcount
      End If

    Catch ex As Exception
      MsgBox("Project Name: CLOOZ." & vbCrLf _
        & "Building media virtual tree: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
        & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try
    If folderlist.Count() > 0 Then
      e.Children = folderlist
    Else
      ' if we don't coax null, then infinite loop would be created
      e.Children = Nothing
    End If

  End Sub
  Private Sub vtMedia_GetCellData(ByVal sender As System.Object, ByVal e As Infralution.Controls.VirtualTree.GetCellDataEventArgs) Handles vtMedia.GetCellData

    If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub

    Dim currentrec As cMediaTreeRecord
    Dim sColName As String
    Dim levelchange As Integer

    currentrec = CType(e.Row.Item, cMediaTreeRecord)

    sColName = e.Column.Name
    levelchange = currentrec.Level

    Dim strlist As New System.Text.StringBuilder

    Try
      Select Case sColName
        Case "Column1"
          ' set up display values, default to empty
          e.CellData.AlwaysDisplayToolTip = True
          ' Only Column1 exists, so all display text, tooltips and error markers are set here.
          e.CellData.Value = currentrec.Column1
          If currentrec.LocType = cMediaTreeRecord.MTRecType.File Then
            e.CellData.ToolTip = currentrec.FilePath
            If Not String.IsNullOrEmpty(currentrec.ErrorString) Then
              ' A non-empty error string shows as the cell error, followed by the path.
              e.CellData.Error = currentrec.ErrorString & vbNewLine & currentrec.FilePath
            End If
          Else
            e.CellData.ToolTip = currentrec.FName
            If Not String.IsNullOrEmpty(currentrec.ErrorString) Then
              e.CellData.Error = currentrec.ErrorString & vbNewLine & currentrec.FName
            End If
          End If

      End Select

    Catch ex As Exception
      MsgBox("Project Name: CLOOZ." & vbCrLf _
        & "Retrieving event data: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
        & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub
  Private Sub vtMedia_GetChildPolicy(ByVal sender As System.Object, ByVal e As Infralution.Controls.VirtualTree.GetChildPolicyEventArgs) Handles vtMedia.GetChildPolicy
    If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub

    Dim currentrec As cMediaTreeRecord
    currentrec = CType(e.Row.Item, cMediaTreeRecord)

    ' Every row uses the normal policy; whether a row has children is decided in GetChildren.
    e.ChildPolicy = RowChildPolicy.Normal
  End Sub
  Private Sub vtMedia_SetCellValue(ByVal sender As System.Object, ByVal e As Infralution.Controls.VirtualTree.SetCellValueEventArgs) Handles vtMedia.SetCellValue
    If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub

    Dim currentrec As cMediaTreeRecord
    currentrec = CType(e.Row.Item, cMediaTreeRecord)

    Dim col As Column
    col = e.Column
    Select Case col.Name
      Case "Column1"
        If currentrec.LocType = cMediaTreeRecord.MTRecType.File Then

        End If

        vtMedia.UpdateRows()
      Case Else
        MessageBox.Show("Virtual Tree reported change in undetermined column.", _
                  "Data Edit Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Select
  End Sub

  Private Sub bgMediaSearchWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgMediaSearchWorker.DoWork
    _StopSearch = False
    ' Runs on the worker thread and walks the whole tree from the root.
    MatchSearch(_SearchFolder, _MediaItems)
    '' check for cancel
    If _StopSearch Then
      ' Marks the run as cancelled; RunWorkerCompleted does the same cleanup either way.
      e.Cancel = True
    End If
  End Sub

  Private Sub bgMediaSearchWorker_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgMediaSearchWorker.ProgressChanged
    ' The value is a file count bounded by the maximum set when the search started.
    UiProgressBar1.Value = e.ProgressPercentage
  End Sub

  Private Sub bgMediaSearchWorker_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgMediaSearchWorker.RunWorkerCompleted
    '' process when complete - return controls to original state
    '' see about refreshing virtual tree!
    UiProgressBar1.Visible = False

    btnStopSearch.Visible = False
    btnStopSearch.Enabled = False
    btnRetestLocations.Enabled = True
    tsbtnSearch.Enabled = True
    ' Re-enables the file buttons only if a file row is selected; with no selection they stay
    ' disabled from the search start.
    vtMedia_SelectionChanged(sender, New EventArgs)
    ContextMenuStrip1.Enabled = True

    radioShowAll.Enabled = True
    radioShowMissing.Enabled = True
    chkAutoCheck.Enabled = True
    btnClose.Enabled = True

    '' update labels & data
    If _MissingFiles < 0 Then _MissingFiles = 0
    labelNotFoundTotal.Text = _MissingFiles.ToString

    vtMedia.DataSource = Nothing
    vtMedia.DataSource = _MediaItems
    vtMedia.UpdateRows()

    If chkAlwaysExpand.Checked Then
      ExpandAll()
    End If
  End Sub

  Private Sub btnStopSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopSearch.Click
    bgMediaSearchWorker.CancelAsync()
  End Sub
#End Region ' background worker code
#Region " misc items "
  Private Sub frmMediaFixer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Do not let the form close while a search is in progress.
    If btnClose.Enabled = False Then
      MessageBox.Show("Stop the current search before closing the form.", "Operation Not Allowed", MessageBoxButtons.OK, MessageBoxIcon.Stop)
      e.Cancel = True
    End If
    '' save respective states for media expand/collapse and auto-check subfolders
    ghtSettings("Open Media Tool Expanded") = chkAlwaysExpand.Checked.ToString
    ' Settings are written even when the close is cancelled above.
    ghtSettings("Autocheck Media Search Subfolders") = chkAutoCheck.Checked.ToString
  End Sub
  Private Sub ExpandAll()
    vtMedia.RootRow.ExpandChildren(True)
  End Sub
#End Region ' misc items
#Region " expand / save"
  Private Sub frmMediaFixer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    '' get respective state from past visit to this form
    chkAlwaysExpand.Checked = CType(ghtSettings("Open Media Tool Expanded"), Boolean)
    ' Settings are stored as Boolean.ToString text, which CType turns back into True or False.
    chkAutoCheck.Checked = CType(ghtSettings("Autocheck Media Search Subfolders"), Boolean)
    ' Set explicitly because CheckedChanged does not fire if the loaded value equals the current
    ' one.
    _bAutoCheck = chkAutoCheck.Checked
    If chkAlwaysExpand.Checked Then
      ExpandAll()
    End If
  End Sub
#End Region
#End Region ' FORM FUNCTIONALITY

End Class
