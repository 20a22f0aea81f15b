Imports Infralution.Controls.VirtualTree

Partial Public Class frmEventTransfer
    Inherits System.Windows.Forms.Form

#Region " Source, Repository and Image Pages "

    ''' <summary>
    ''' A level-1 row of the source, repository or image page: a field of the record that goes out,
    ''' checked when the record does. Its box follows the page (the field has no choice of its own).
    ''' </summary>
    Private Function NewFieldRow(ByVal index As Integer, ByVal name As String, ByVal label As String, ByVal value As String,
                                 ByVal rectype As MTreeLogic.eEventTreeType, ByVal include As Boolean) As cEventTreeRecord
        ' The same index is passed as both of the first two arguments and the level is fixed at 1,
        ' so a field row's place on its page also identifies it; the page's rectype is stored on
        ' every row so shared handlers can tell the pages apart.
        Dim newRecord As New cEventTreeRecord(index, index, 1, _docType, name, rectype)
        newRecord.Column1 = label
        ' A null field value becomes "", so the value cell never holds Nothing.
        newRecord.Column2 = If(value, "")
        newRecord.Checked = include
        ' Field rows are never selectable; their check state changes only when ResetDomainIncludes
        ' resets the whole page from the include check box and radio buttons.
        newRecord.Selectable = False
        Return newRecord
    End Function

    ''' <summary>
    ''' The media row of the source or repository page (level 1) and, below it, one row per file
    ''' (level 2, SubID its index), as the event page shows an event's media.
    ''' </summary>
    Private Sub AddMediaRows(ByVal cList As ArrayList, ByVal ThisNode As cEventTreeRecord, ByVal media As List(Of MediaRec),
                             ByVal rectype As MTreeLogic.eEventTreeType, ByVal include As Boolean)
        Dim newRecord As cEventTreeRecord
        ' GetChildren calls this for each row it expands. The root gets the one summary row, and
        ' the media row itself gets one row per file.
        If ThisNode.Level = 0 Then
            ' cList.Count puts the media row after the field rows already added. For example, on
            ' the source page fields 0 to 6 come first, so the media row takes 7; on the
            ' repository page it takes 12.
            newRecord = New cEventTreeRecord(cList.Count, cList.Count, 1, _docType, "Media", rectype)
            newRecord.Column1 = "Media:"
            newRecord.Editable2 = False
            newRecord.Checked = include
            ' A media row with no files cannot be selected, so its box cannot be toggled when
            ' there is nothing to send.
            newRecord.Selectable = media.Count > 0
            If media.Count = 0 Then
                newRecord.Column2 = "No items are attached."
            ElseIf media.Count = 1 Then
                newRecord.Column2 = "1 item is attached."
            Else
                newRecord.Column2 = String.Format("{0} items are attached.", media.Count)
            End If
            cList.Add(newRecord)
        ElseIf ThisNode.Level = 1 AndAlso ThisNode.RecType = rectype Then
            For i As Integer = 0 To media.Count - 1
                ' Each file row keeps the media row's ID, and its SubID is its position i in the
                ' media list.
                newRecord = New cEventTreeRecord(i, ThisNode.ID, 2, _docType, "", rectype, i)
                newRecord.Column1 = media(i).FileName
                newRecord.Column2 = media(i).FilePath
                ' The box is taken from the item's own Include, so a file's state survives when
                ' the rows are rebuilt.
                newRecord.Checked = media(i).Include
                newRecord.Editable2 = False
                ' A file row is selectable only when its media row is.
                newRecord.Selectable = ThisNode.Selectable
                ' A file name of "<FILENAME TOO LONG>" makes the row unselectable and gives it an
                ' error. A "<URL>" entry is not a local file, so the existence check is skipped
                ' for it.
                If media(i).FileName = "<FILENAME TOO LONG>" Then
                    newRecord.Selectable = False
                    newRecord.ErrorString = "File paths cannot exceed 255 characters.  Skipping this one."
                ElseIf media(i).FileName <> "<URL>" AndAlso Not media(i).FileExists Then
                    ' A missing file stays selectable but carries the error, which
                    ' ExportPage_GetCellData shows through GetFullErrorString.
                    newRecord.ErrorString = "File does not exist at this location."
                End If
                cList.Add(newRecord)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The source page: the fields of the source, checked while it is cited and made anew in the
    ''' other file (not while an existing source there is used), then its media.
    ''' </summary>
    Private Sub vtSource_GetChildren(ByVal sender As Object, ByVal e As GetChildrenEventArgs) Handles vtSource.GetChildren
        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub
        Dim ThisNode As cEventTreeRecord = CType(e.Row.Item, cEventTreeRecord)
        Dim cList As New ArrayList
        ' Fields go out only when the source is cited and a new one is made. For example, with
        ' Include checked and the existing-source radio checked, this is False.
        ' ResetDomainIncludes computes the same value at level 0, so rebuilt rows agree with the
        ' export flags.
        Dim bNew As Boolean = cbIncludeSource.Checked And Not radioUseExternalSrc.Checked
        If ThisNode.Level = 0 Then
            Dim src As CBLDoc.Source = _cSyncExport.Source
            cList.Add(NewFieldRow(0, "SrcName", "Source Name:", src.SourceLabel, MTreeLogic.eEventTreeType.Source, bNew))
            cList.Add(NewFieldRow(1, "Title", "Title:", src.SourceTitle, MTreeLogic.eEventTreeType.Source, bNew))
            cList.Add(NewFieldRow(2, "Author", "Author:", src.LegacySrcAuthor, MTreeLogic.eEventTreeType.Source, bNew))
            cList.Add(NewFieldRow(3, "Publication", "Publication Facts:", src.LegacySrcPubl, MTreeLogic.eEventTreeType.Source, bNew))
            cList.Add(NewFieldRow(4, "CallNum", "Call Number:", src.SrcCallNum, MTreeLogic.eEventTreeType.Source, bNew))
            cList.Add(NewFieldRow(5, "FilingRef", "Filing Ref:", src.FilingRef, MTreeLogic.eEventTreeType.Source, bNew))
            cList.Add(NewFieldRow(6, "SrcNote", "Source Note:", src.SrcNote, MTreeLogic.eEventTreeType.Source, bNew))
        End If
        ' Runs at every level. At the root it appends the media row, at the media row it lists the
        ' files, and under a field row it adds nothing. The media row's box follows
        ' IncSourceMedia, not bNew.
        AddMediaRows(cList, ThisNode, _cSyncExport.SourceMedia, MTreeLogic.eEventTreeType.SourceMedia, _cSyncExport.IncSourceMedia)
        ' Nothing marks a leaf. ResetChildRows and ResetPerson return cbvalue for a row whose
        ' ChildItems is Nothing, but False for an empty collection.
        e.Children = If(cList.Count > 0, cList, Nothing)
    End Sub

    ''' <summary>The repository page, as the source page: its address fields, then its media.</summary>
    Private Sub vtRepos_GetChildren(ByVal sender As Object, ByVal e As GetChildrenEventArgs) Handles vtRepos.GetChildren
        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub
        Dim ThisNode As cEventTreeRecord = CType(e.Row.Item, cEventTreeRecord)
        Dim cList As New ArrayList
        Dim bNew As Boolean = cbIncludeRepos.Checked And Not radioUseExternalRepos.Checked
        If ThisNode.Level = 0 Then
            Dim repos As CBLDoc.Repository = _cSyncExport.Repository
            ' Each triple holds EventName, label and value. The EventName must match a case in
            ' vtRepos_SetCellValue, or an edit changes only the row text.
            Dim fields(,) As String = {{"AddrName", "Name:", repos.AddrName}, {"Address1", "Address:", repos.Address1},
                                       {"Address2", "Address (2):", repos.Address2}, {"City", "City:", repos.City},
                                       {"State", "State:", repos.State}, {"ZipCode", "Postal Code:", repos.ZipCode},
                                       {"Country", "Country:", repos.Country}, {"Phone1", "Phone:", repos.Phone1},
                                       {"Phone2", "Phone (2):", repos.Phone2}, {"Email", "Email:", repos.Email},
                                       {"HomePage", "Web Site:", repos.HomePage}, {"AddrNotes", "Notes:", repos.AddrNotes}}
            ' GetUpperBound(0) is 11 for the twelve triples, so the rows take indices 0 to 11.
            For i As Integer = 0 To fields.GetUpperBound(0)
                cList.Add(NewFieldRow(i, fields(i, 0), fields(i, 1), fields(i, 2), MTreeLogic.eEventTreeType.Repository, bNew))
            Next
        End If
        AddMediaRows(cList, ThisNode, _cSyncExport.ReposMedia, MTreeLogic.eEventTreeType.ReposMedia, _cSyncExport.IncReposMedia)
        e.Children = If(cList.Count > 0, cList, Nothing)
    End Sub

    ''' <summary>
    ''' The image page: the file, then the values its media record and event take, which
    ''' vtImage_SetCellValue edits.
    ''' </summary>
    Private Sub vtImage_GetChildren(ByVal sender As Object, ByVal e As GetChildrenEventArgs) Handles vtImage.GetChildren
        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub
        Dim ThisNode As cEventTreeRecord = CType(e.Row.Item, cEventTreeRecord)
        ' The image page has only two levels, so rows below the root never have children.
        If ThisNode.Level <> 0 Then
            e.Children = Nothing
            Exit Sub
        End If
        Dim cList As New ArrayList
        Dim media As MediaRec = _cSyncExport.ImageRec
        Dim eventName As String = ""
        ' Only the first event's type name is shown. With no events the row is empty.
        If _cSyncExport.Events.Count > 0 Then eventName = _cSyncExport.Events(0).EventTypeName
        ' A folder and file name are joined with a backslash, so "C:\Pics" and "a.jpg" give
        ' "C:\Pics\a.jpg". An empty FilePath shows the bare file name.
        cList.Add(NewFieldRow(0, "File", "File:", If(String.IsNullOrEmpty(media.FilePath), media.FileName, media.FilePath & "\" & media.FileName), MTreeLogic.eEventTreeType.PhotoImage, True))
        ' The file row's value has no in-place editing; ExportPage_GetCellData removes its editor.
        CType(cList(0), cEventTreeRecord).Editable2 = False
        cList.Add(NewFieldRow(1, "Date", "Date:", media.FDate, MTreeLogic.eEventTreeType.PhotoImage, True))
        cList.Add(NewFieldRow(2, "Event", "Event:", eventName, MTreeLogic.eEventTreeType.PhotoImage, True))
        cList.Add(NewFieldRow(3, "Caption", "Caption:", media.Caption, MTreeLogic.eEventTreeType.PhotoImage, True))
        cList.Add(NewFieldRow(4, "Description", "Description:", media.Description, MTreeLogic.eEventTreeType.PhotoImage, True))
        ' This EventName contains a space, unlike "FilingRef" on the source page.
        cList.Add(NewFieldRow(5, "Filing Ref", "Filing Ref:", media.FileRef, MTreeLogic.eEventTreeType.PhotoImage, True))
        e.Children = cList
    End Sub

    ''' <summary>
    ''' The cells of the source, repository and image pages: the main column shows the label, the
    ''' prefix column the check box, the other the value, a note or description in the page's
    ''' memo editor.
    ''' </summary>
    Private Sub ExportPage_GetCellData(ByVal sender As Object, ByVal e As GetCellDataEventArgs) Handles vtSource.GetCellData, vtRepos.GetCellData, vtImage.GetCellData
        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub
        ' One handler serves all three trees. The sender picks the memo editor below.
        Dim tree As CloozVirtualTree = CType(sender, CloozVirtualTree)
        Dim ThisNode As cEventTreeRecord = CType(e.Row.Item, cEventTreeRecord)
        ' The prefix column shows the row's check box, the main column its label, and any other
        ' column its value.
        If e.Column Is tree.PrefixColumn Then
            e.CellData.Value = ThisNode.Checked
        ElseIf e.Column Is tree.MainColumn Then
            e.CellData.Value = ThisNode.Column1
        Else
            e.CellData.Value = ThisNode.Column2
            ' Clearing the editor stops in-place editing of this cell.
            If Not ThisNode.Editable2 Then
                e.CellData.Editor = Nothing
            ElseIf ThisNode.EventName = "SrcNote" OrElse ThisNode.EventName = "AddrNotes" OrElse ThisNode.EventName = "Description" Then
                e.CellData.Editor = If(tree Is vtSource, ExTextEdit2, If(tree Is vtRepos, ExEditor4, ExImageEditor))
            End If
            ' bAsChild False always shows the row's own error, even when it is unchecked, plus the
            ' errors of its checked descendants. A media row therefore lists its files' problems.
            Dim ErrStr As String = GetFullErrorString(e.Row, False)
            If Not String.IsNullOrEmpty(ErrStr) Then
                e.CellData.Error = ErrStr
            ElseIf Not String.IsNullOrEmpty(e.CellData.Error) Then
                e.CellData.Error = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every row on the three pages gets the same policy. Which rows have children is left to the
    ''' GetChildren handlers.
    ''' </summary>
    Private Sub ExportPage_GetChildPolicy(ByVal sender As Object, ByVal e As GetChildPolicyEventArgs) Handles vtSource.GetChildPolicy, vtRepos.GetChildPolicy, vtImage.GetChildPolicy
        e.ChildPolicy = RowChildPolicy.Normal
    End Sub

    ''' <summary>
    ''' Edits on the source page: the check box of the media rows, or a field's new value, which the
    ''' source that goes out takes.
    ''' </summary>
    Private Sub vtSource_SetCellValue(ByVal sender As Object, ByVal e As SetCellValueEventArgs) Handles vtSource.SetCellValue
        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub
        Dim rec As cEventTreeRecord = CType(e.Row.Item, cEventTreeRecord)
        ' Columns are matched by name. Any other column only raises the warning below.
        Select Case e.Column.Name
            Case "SrcPrefixCol"
                rec.Checked = CBool(e.NewValue)
                ' ResetDomainIncludes carries the new state into _cSyncExport. For a level-1 media
                ' row, every source media item takes the value, and turning it on also checks the
                ' parent.
                ResetDomainIncludes(e.Row, CBool(e.NewValue))
            Case "colSrc2"
                ' src is edited and then assigned back, so the change lands in _cSyncExport.Source
                ' either way.
                Dim src As CBLDoc.Source = _cSyncExport.Source
                ' Column2 is set first so the row shows the new text after UpdateRowData.
                rec.Column2 = CStr(e.NewValue)
                ' A name with no case here, such as the media row's, changes only the row text.
                Select Case rec.EventName
                    Case "SrcName" : src.SourceLabel = rec.Column2
                    Case "Title" : src.SourceTitle = rec.Column2
                    Case "Author" : src.LegacySrcAuthor = rec.Column2
                    Case "Publication" : src.LegacySrcPubl = rec.Column2
                    Case "CallNum" : src.SrcCallNum = rec.Column2
                    Case "FilingRef" : src.FilingRef = rec.Column2
                    Case "SrcNote" : src.SrcNote = rec.Column2
                End Select
                _cSyncExport.Source = src
            Case Else
                MessageBox.Show("Virtual Tree reported change in undetermined column.", "Data Edit Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
        ' Redraws the rows so checks, values and error text reflect the edit.
        vtSource.UpdateRowData()
    End Sub

    ''' <summary>Edits on the repository page, as on the source page.</summary>
    Private Sub vtRepos_SetCellValue(ByVal sender As Object, ByVal e As SetCellValueEventArgs) Handles vtRepos.SetCellValue
        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub
        Dim rec As cEventTreeRecord = CType(e.Row.Item, cEventTreeRecord)
        Select Case e.Column.Name
            Case "ReposPrefixCol"
                rec.Checked = CBool(e.NewValue)
                ResetDomainIncludes(e.Row, CBool(e.NewValue))
            Case "colRepos2"
                Dim repos As CBLDoc.Repository = _cSyncExport.Repository
                rec.Column2 = CStr(e.NewValue)
                Select Case rec.EventName
                    Case "AddrName" : repos.AddrName = rec.Column2
                    Case "Address1" : repos.Address1 = rec.Column2
                    Case "Address2" : repos.Address2 = rec.Column2
                    Case "City" : repos.City = rec.Column2
                    Case "State" : repos.State = rec.Column2
                    Case "ZipCode" : repos.ZipCode = rec.Column2
                    Case "Country" : repos.Country = rec.Column2
                    Case "Phone1" : repos.Phone1 = rec.Column2
                    Case "Phone2" : repos.Phone2 = rec.Column2
                    Case "Email" : repos.Email = rec.Column2
                    Case "HomePage" : repos.HomePage = rec.Column2
                    Case "AddrNotes" : repos.AddrNotes = rec.Column2
                End Select
                ' The write-back matches the source page: the repository is read, edited and
                ' assigned back.
                _cSyncExport.Repository = repos
            Case Else
                MessageBox.Show("Virtual Tree reported change in undetermined column.", "Data Edit Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
        vtRepos.UpdateRowData()
    End Sub

    ''' <summary>
    ''' Cite this source, and use the existing source of the other file or make a new one: the
    ''' export takes the choice, and the source page's rows follow it.
    ''' </summary>
    Private Sub SourceChoice_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbIncludeSource.CheckedChanged, radioUseExternalSrc.CheckedChanged, radioNewExternalSrc.CheckedChanged
        ' CheckedChanged can fire while the form is still being set up, before export data or a
        ' root row exists.
        If _cSyncExport Is Nothing OrElse vtSource.RootRow Is Nothing Then Exit Sub
        ' At level 0, ResetDomainIncludes ignores the passed value and recomputes it from the
        ' check box and radios. This is why all three controls share this handler. Switching
        ' radios raises CheckedChanged on both buttons, and each run gives the same result.
        ResetDomainIncludes(vtSource.RootRow, cbIncludeSource.Checked)
        vtSource.UpdateRowData()
    End Sub

    ''' <summary>Include the repository, existing or new, as for the source.</summary>
    Private Sub ReposChoice_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbIncludeRepos.CheckedChanged, radioUseExternalRepos.CheckedChanged, radioNewExternalRepos.CheckedChanged
        If _cSyncExport Is Nothing OrElse vtRepos.RootRow Is Nothing Then Exit Sub
        ResetDomainIncludes(vtRepos.RootRow, cbIncludeRepos.Checked)
        vtRepos.UpdateRowData()
    End Sub

#End Region

#Region " Event Handlers: Export "

    ''' <summary>
    ''' Writes what the pages hold to the external file through its reader (Legacy directly, a
    ''' GEDCOM file for the other programs), logs to the reader's export log, and reports the
    ''' outcome; the form closes after an export without errors.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim bExported As Boolean = False
        ' The export file name doubles as the log name. It is later combined with the user data
        ' folder to open the log.
        Dim strLog As String = _ExternalDBAccess.ExportFileName
        Me.Cursor = Cursors.WaitCursor
        MCommon.OutputToLog(String.Format("---------------- START {0} ---------------------", Date.Now), , MCommon.eTypeLogMessage.Information, strLog)
        MCommon.OutputToLog(String.Format("{0} to '{1}'", Me.Text, lblExportFilePath.Text), , MCommon.eTypeLogMessage.Information, strLog)
        ' The item goes to the primary external file, under its sync file ID.
        _ExternalDBAccess.SyncFileID = gbPrimeSyncFileID
        ' ResetPerson reads _AdvancedExport: modes 1 and 2 tie the RefNo and AFN rows to
        ' AlternatePersonID.
        _ExternalDBAccess.AdvancedExport = _AdvancedExport
        Try
            ' An exception leaves bExported False. The user sees the error box and then the "not
            ' completed" warning.
            bExported = _ExternalDBAccess.ExportDocument(_cSyncExport)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Export: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        ' The cursor is restored before any message box appears.
        Me.Cursor = Cursors.Default
        ' There are three outcomes: not exported, exported with errors, or clean. Only a clean
        ' export closes the form, so after a failure the choices stay open for another try.
        If Not bExported Then
            MCommon.OutputToLog("Export was not completed.", , MCommon.eTypeLogMessage.Information, strLog)
            MessageBox.Show(String.Format("The export to {0} was not completed.", _ExtAppName), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf _ExternalDBAccess.ExportError Then
            MCommon.OutputToLog("Export completed with errors.", , MCommon.eTypeLogMessage.Information, strLog)
            If MessageBox.Show(String.Format("The export to {0} completed with errors.{1}Do you want to view the export log?", _ExtAppName, vbCrLf),
                               Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.Yes Then
                ' DisplayImage is used here to open the log file from the user application data
                ' folder.
                MCommon.DisplayImage(IO.Path.Combine(MSettings.User_App_Data_Path, strLog))
            End If
        Else
            MCommon.OutputToLog("Export completed successfully.", , MCommon.eTypeLogMessage.Information, strLog)
            MessageBox.Show(String.Format("The export to {0} completed successfully.", _ExtAppName), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If
    End Sub

#End Region

End Class
