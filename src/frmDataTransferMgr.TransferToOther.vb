' Moves the checked people or source records from the local grids into a second, externally opened
' database reached through OtherDBAccess. Two radio buttons choose whether the people pair or the
' sources pair of grids is shown. Context-menu and button handlers check, uncheck or inspect rows,
' and each of them returns at once while TransferInProgress is set. btnToOther_Click gathers the
' checked rows, asks the user to confirm, restarts Transfer.txt and hands the rows to
' OtherDBAccess. It then reloads the grids and reports the result from pErrorFlag, pWarningFlag
' and pSuccessfulFlag, while the LogMessage handler sets ErrorFlag, WarningFlag and
' SuccessfulFlag, which are cleared before each run.
Imports System.Data.OleDb
Imports System.IO

Partial Friend Class frmDataTransferMgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets one flag for each message type. Nothing here ever clears a flag, so a single error
    ''' message during an export marks the whole run; btnToOther_Click clears all three before each
    ''' run. Any other message type leaves all three flags as they are.
    ''' </summary>
    Private Sub frmDataTransferMgr_ErrorMessage(ByVal LogMessage As String, ByVal TypeMessage As MCommon.eTypeLogMessage) Handles OtherDBAccess.LogMessage
        If TypeMessage = MCommon.eTypeLogMessage.Information Then
            SuccessfulFlag = True
        ElseIf TypeMessage = MCommon.eTypeLogMessage.Error Then
            ErrorFlag = True
        ElseIf TypeMessage = MCommon.eTypeLogMessage.Warning Then
            WarningFlag = True
        End If
    End Sub

    ''' <summary>
    ''' Enables all four grids, then shows the local grid and the other-database grid for the chosen
    ''' record kind and hides the other pair. If neither radio button is checked, visibility stays
    ''' as it was.
    ''' </summary>
    Private Sub SetCloozGrid()
        'enable grids
        Me.gridPeople.Enabled = True
        Me.gridSources.Enabled = True
        Me.gridOtherPeople.Enabled = True
        Me.gridOtherSources.Enabled = True

        If radioPeople.Checked Then
            'show people
            gridPeople.Visible = True
            gridSources.Visible = False
            Me.gridOtherPeople.Visible = True
            Me.gridOtherSources.Visible = False
        ElseIf radioSources.Checked Then
            'show sources
            gridSources.Visible = True
            gridPeople.Visible = False
            Me.gridOtherSources.Visible = True
            Me.gridOtherPeople.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button that becomes checked and for the one that becomes
    ''' unchecked. Acting only when Checked is true makes a switch call SetCloozGrid once, not
    ''' twice.
    ''' </summary>
    Private Sub radioPeople_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioPeople.CheckedChanged
        If radioPeople.Checked Then
            SetCloozGrid()
        End If
    End Sub

    Private Sub radioSources_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioSources.CheckedChanged
        If radioSources.Checked Then
            SetCloozGrid()
        End If
    End Sub

    ''' <summary>
    ''' Checks each selected row in the local sources grid, but only when the grid's first column
    ''' acts as the row selector; otherwise nothing changes. The other mark and unmark handlers
    ''' below follow the same pattern for their own grid.
    ''' </summary>
    Private Sub menuitemMarkSources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemMarkSources.Click
        If TransferInProgress = True Then Return

        For Each i As Janus.Windows.GridEX.GridEXSelectedItem In Me.gridSources.SelectedItems
            ' Position maps the selected item back to its grid row so that IsChecked can be set.
            ' The selector test reads the first cell's column, so it gives the same answer for
            ' every row in one pass.
            If gridSources.GetRow(i.Position).Cells(0).Column.ActAsSelector = True Then
                gridSources.GetRow(i.Position).IsChecked = True
            End If
        Next
    End Sub

    Private Sub menuitemUnmarkSources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemUnmarkSources.Click
        If TransferInProgress = True Then Return

        For Each i As Janus.Windows.GridEX.GridEXSelectedItem In Me.gridSources.SelectedItems
            If gridSources.GetRow(i.Position).Cells(0).Column.ActAsSelector = True Then
                gridSources.GetRow(i.Position).IsChecked = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds four label and value pairs from the current row of the local people grid and shows
    ''' them modally, titled with the Given and Surname columns.
    ''' </summary>
    Private Sub menuitemShowPeopleDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemShowPeopleDetails.Click
        If TransferInProgress = True Then Return

        'active record details
        With CType(gridPeople.GetRow.DataRow, DataRowView)

            'main
            Dim det1 As New DetailItem
            Dim det2 As New DetailItem
            Dim det3 As New DetailItem
            Dim det4 As New DetailItem

            ' IIf evaluates both branches, which does no harm here because reading a DBNull item
            ' does not throw. A null column becomes an empty string, so a missing BirthYear shows
            ' as a blank entry instead of failing.
            det1.Type = "Birth Date" : det1.Content = IIf(IsDBNull(.Item("BirthYear")), "", .Item("BirthYear"))
            det2.Type = "Married Names" : det2.Content = IIf(IsDBNull(.Item("MarriedNames")), "", .Item("MarriedNames"))
            det3.Type = "Marriage Date(s)" : det3.Content = IIf(IsDBNull(.Item("MarriageYear")), "", .Item("MarriageYear"))
            det4.Type = "Death Date" : det4.Content = IIf(IsDBNull(.Item("DeathYear")), "", .Item("DeathYear"))

            Dim dets As New DetailItemCollection
            dets.Add(det1)
            dets.Add(det2)
            dets.Add(det3)
            dets.Add(det4)

            ' Each details handler passes its own mode value, so the details form can tell a local
            ' person or source from one taken from the other database.
            Dim detdlg As New frmDetails(frmDetails.eDataDetailMode.Internal_Person, dets)
            detdlg.Text = String.Format("Details: {0} {1}", .Item("Given"), .Item("Surname"))
            detdlg.ShowDialog()
        End With
    End Sub

    Private Sub contextmenuCloozSources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemShowSourceDetails.Click
        If TransferInProgress = True Then Return

        'active record details
        With CType(gridSources.GetRow.DataRow, DataRowView)

            'main
            Dim det1 As New DetailItem
            Dim det2 As New DetailItem
            Dim det3 As New DetailItem
            Dim det4 As New DetailItem

            det1.Type = "Source Label" : det1.Content = IIf(IsDBNull(.Item("SourceLabel")), "", .Item("SourceLabel"))
            det2.Type = "Source Title" : det2.Content = IIf(IsDBNull(.Item("SourceTitle")), "", .Item("SourceTitle"))
            det3.Type = "Year" : det3.Content = IIf(IsDBNull(.Item("Year")), "", .Item("Year"))
            det4.Type = "Location" : det4.Content = IIf(IsDBNull(.Item("Location")), "", .Item("Location"))

            Dim dets As New DetailItemCollection
            dets.Add(det1)
            dets.Add(det2)
            dets.Add(det3)
            dets.Add(det4)

            Dim detdlg As New frmDetails(frmDetails.eDataDetailMode.Internal_Source, dets)
            detdlg.Text = "Source Details"
            detdlg.ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Unlike the local details, the values come from a full person record fetched from the other
    ''' database by the row's UniqueID, not from the grid row itself. Only the window title uses the
    ''' grid's Given and Surname.
    ''' </summary>
    Private Sub contextmenuOtherPeople_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemShowOtherDetails.Click
        If TransferInProgress = True Then Return

        'active record details
        With CType(gridOtherPeople.GetRow.DataRow, DataRowView)

            Dim oPerson As CBLPeople.Person
            oPerson = OtherDBAccess.GetPersonByUniqueID(CStr(.Item("UniqueID")))

            'main
            Dim det1 As New DetailItem
            Dim det2 As New DetailItem
            Dim det3 As New DetailItem
            Dim det4 As New DetailItem

            det1.Type = "Birth Date" : det1.Content = oPerson.BirthYear
            det2.Type = "Married Names" : det2.Content = oPerson.MarriedNames
            det3.Type = "Marriage Date(s)" : det3.Content = oPerson.MarriageYear
            det4.Type = "Death Date" : det4.Content = oPerson.DeathYear

            Dim dets As New DetailItemCollection
            dets.Add(det1)
            dets.Add(det2)
            dets.Add(det3)
            dets.Add(det4)

            Dim detdlg As New frmDetails(frmDetails.eDataDetailMode.External_Person, dets)
            detdlg.Text = String.Format("Details: {0} {1}", .Item("Given"), .Item("Surname"))
            detdlg.ShowDialog()
        End With
    End Sub

    Private Sub contextmenuOtherSources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemShowOtherSourceDetail.Click
        If TransferInProgress = True Then Return

        'active record details
        With CType(gridOtherSources.GetRow.DataRow, DataRowView)

            'main
            Dim det1 As New DetailItem
            Dim det2 As New DetailItem
            Dim det3 As New DetailItem
            Dim det4 As New DetailItem

            Dim oSource As CBLDoc.Source
            ' The SourceID is parsed as an integer and turned back into text, so a value such as
            ' "042" is passed on as "42". A value that is not an integer makes Integer.Parse throw
            ' here.
            oSource = OtherDBAccess.GetSourceBySrcID(CStr(Integer.Parse(CStr(.Item("SourceID")))))

            det1.Type = "Source Label" : det1.Content = oSource.SourceLabel
            det2.Type = "Source Title" : det2.Content = oSource.SourceTitle
            ' A source from the other database shows its author and repository, where a local
            ' source shows its year and location.
            det3.Type = "Author" : det3.Content = oSource.tAuthor
            det4.Type = "Repository" : det4.Content = oSource.tRepository

            Dim dets As New DetailItemCollection
            dets.Add(det1)
            dets.Add(det2)
            dets.Add(det3)
            dets.Add(det4)

            Dim detdlg As New frmDetails(frmDetails.eDataDetailMode.External_Source, dets)
            detdlg.Text = "Source Details"
            detdlg.ShowDialog()
        End With
    End Sub

    Private Sub menuitemMarkPeople_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemMarkPeople.Click
        If TransferInProgress = True Then Return

        For Each i As Janus.Windows.GridEX.GridEXSelectedItem In Me.gridPeople.SelectedItems
            If gridPeople.GetRow(i.Position).Cells(0).Column.ActAsSelector = True Then
                gridPeople.GetRow(i.Position).IsChecked = True
            End If
        Next
    End Sub

    Private Sub menuitemUnmarkPeople_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemUnmarkPeople.Click
        If TransferInProgress = True Then Return

        For Each i As Janus.Windows.GridEX.GridEXSelectedItem In Me.gridPeople.SelectedItems
            If gridPeople.GetRow(i.Position).Cells(0).Column.ActAsSelector = True Then
                gridPeople.GetRow(i.Position).IsChecked = False
            End If
        Next
    End Sub

    Private Sub menuitemMarkOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemMarkOther.Click
        If TransferInProgress = True Then Return

        For Each i As Janus.Windows.GridEX.GridEXSelectedItem In Me.gridOtherPeople.SelectedItems
            If gridOtherPeople.GetRow(i.Position).Cells(0).Column.ActAsSelector = True Then
                gridOtherPeople.GetRow(i.Position).IsChecked = True
            End If
        Next
    End Sub

    Private Sub menuitemUnmarkOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemUnmarkOther.Click
        If TransferInProgress = True Then Return

        For Each i As Janus.Windows.GridEX.GridEXSelectedItem In Me.gridOtherPeople.SelectedItems
            If gridOtherPeople.GetRow(i.Position).Cells(0).Column.ActAsSelector = True Then
                gridOtherPeople.GetRow(i.Position).IsChecked = False
            End If
        Next
    End Sub

    Private Sub menuitemMarkOtherSources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemMarkOtherSources.Click
        If TransferInProgress = True Then Return

        For Each i As Janus.Windows.GridEX.GridEXSelectedItem In Me.gridOtherSources.SelectedItems
            If gridOtherSources.GetRow(i.Position).Cells(0).Column.ActAsSelector = True Then
                gridOtherSources.GetRow(i.Position).IsChecked = True
            End If
        Next
    End Sub

    Private Sub menuitemUnmarkOtherSources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemUnmarkOtherSources.Click
        If TransferInProgress = True Then Return

        For Each i As Janus.Windows.GridEX.GridEXSelectedItem In Me.gridOtherSources.SelectedItems
            If gridOtherSources.GetRow(i.Position).Cells(0).Column.ActAsSelector = True Then
                gridOtherSources.GetRow(i.Position).IsChecked = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Acts only on the grid chosen by the radio buttons; if neither button is checked, nothing
    ''' happens.
    ''' </summary>
    Private Sub btnSelectAllClooz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAllClooz.Click
        If TransferInProgress = True Then Return

        If Me.radioPeople.Checked Then
            gridPeople.CheckAllRecords()
        ElseIf Me.radioSources.Checked Then
            gridSources.CheckAllRecords()
        End If
    End Sub

    Private Sub btnClearAllClooz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAllClooz.Click
        If TransferInProgress = True Then Return

        ClearAllClooz()
    End Sub

    ''' <summary>
    ''' Kept apart from the button handler so that btnToOther_Click can reuse it after a successful
    ''' export. Only the grid of the chosen kind is cleared.
    ''' </summary>
    Private Sub ClearAllClooz()
        If Me.radioPeople.Checked Then
            gridPeople.UnCheckAllRecords()
        ElseIf Me.radioSources.Checked Then
            gridSources.UnCheckAllRecords()
        End If
    End Sub

    Private Sub btnSelectAllOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAllOther.Click
        If TransferInProgress = True Then Return

        If Me.radioPeople.Checked Then
            gridOtherPeople.CheckAllRecords()
        ElseIf Me.radioSources.Checked Then
            gridOtherSources.CheckAllRecords()
        End If
    End Sub

    Private Sub btnClearAllOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAllOther.Click
        If TransferInProgress = True Then Return

        ClearAllOther()
    End Sub

    Private Sub ClearAllOther()
        If Me.radioPeople.Checked Then
            gridOtherPeople.UnCheckAllRecords()
        ElseIf Me.radioSources.Checked Then
            gridOtherSources.UnCheckAllRecords()
        End If
    End Sub

    ''' <summary>
    ''' Runs the whole export. It returns early, with nothing written, when no rows are checked or
    ''' when the user declines the prompt.
    ''' </summary>
    Private Sub btnToOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToOther.Click
        ' Read before the guard, but used only on the success path at the end, to decide whether
        ' to offer the log.
        Dim showdialog As Boolean = CType(MSettings.ghtSettings.Item("Show log on success"), Boolean)

        If TransferInProgress = True Then Return

        ' Clearing the flags here means only messages raised during this export decide the result.
        ErrorFlag = False : WarningFlag = False : SuccessfulFlag = False

        Dim ReturnVal As Boolean = False
        Dim DataType As datarecType
        ' Any state other than the people radio button being checked is treated as sources.
        If radioPeople.Checked Then
            DataType = datarecType.People
        Else
            DataType = datarecType.Sources
        End If

        Dim dr As Janus.Windows.GridEX.GridEXRow()

        If DataType = datarecType.People Then
            dr = gridPeople.GetCheckedRows
        ElseIf DataType = datarecType.Sources Then
            dr = gridSources.GetCheckedRows
        Else
            Exit Sub
        End If

        If dr.Length = 0 Then
            MessageBox.Show("Select at least 1 item to be output.")
            Exit Sub
        End If

        Dim dummystr As String = Nothing
        ' Chooses the wording for the prompt: 1 checked person gives "output 1 person", and 3
        ' checked sources give "output 3 sources".
        If dr.Length = 1 Then
            If DataType = datarecType.People Then
                dummystr = "person"
            ElseIf DataType = datarecType.Sources Then
                dummystr = "source"
            End If
        Else
            If DataType = datarecType.People Then
                dummystr = "people"
            ElseIf DataType = datarecType.Sources Then
                dummystr = "sources"
            End If
        End If

        ' The placeholder {2} appears twice, so the database type name is used in both sentences.
        Dim message As String = String.Format("You are about to output {0} {1} to the {2}." & vbCrLf & "It is highly recommended you have a current backup copy of the {2}." & vbCrLf & "Do you want to continue?", dr.Length, dummystr, glbOtherDBTypeName)
        If MessageBox.Show(message, String.Format("Output to the {0}", glbOtherDBTypeName), MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        ' Deleting the log first means Transfer.txt holds only the entries written from this run
        ' onward.
        If File.Exists(MSettings.User_App_Data_Path & "\Transfer.txt") Then
            File.Delete(MSettings.User_App_Data_Path & "\Transfer.txt")
        End If

        MCommon.OutputToLog("---------------- START " & Date.Now & " ---------------------", "", MCommon.eTypeLogMessage.Information, "Transfer.txt")
        MCommon.OutputToLog("Exporting data from '" & gCloozfilename & "' to '" & Path.GetFileName(Me.OtherDBAccess.FilePath) & "'", "", MCommon.eTypeLogMessage.Information, "Transfer.txt")

        ' Lets the form repaint after the prompt closes and before the export begins.
        Application.DoEvents()

        If DataType = datarecType.People Then
            Try
                ' While this is set, every mark, unmark, details and select handler returns at
                ' once. That matters because the DoEvents calls let clicks through in the middle
                ' of an export.
                TransferInProgress = True
                ' Only the people export passes on the advanced-export setting; the sources branch
                ' below does not set it.
                Me.OtherDBAccess.AdvancedExport = Me.glbAdvancedExport
                ReturnVal = Me.OtherDBAccess.AcceptExportedPeople(dr, True)
                ' A False return ends the run at once, with no summary and no grid reload. An
                ' exception instead shows an error box and falls through to the summary and reload
                ' below.
                If Not ReturnVal Then
                    TransferInProgress = False
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            End Try

            Application.DoEvents()

            ' This condition is the exact opposite of the one after both branches, so each export
            ' that gets this far produces one summary. File types outside the six listed get this
            ' dialog; the six listed get the message boxes at the end.
            If (Me.OtherDBAccess.ExtFileType <> modOpenDatabase.eFileInterfaceType.Legacy) And (Me.OtherDBAccess.ExtFileType <> modOpenDatabase.eFileInterfaceType.Clooz) And (Me.OtherDBAccess.ExtFileType <> modOpenDatabase.eFileInterfaceType.FTM) And (Me.OtherDBAccess.ExtFileType <> modOpenDatabase.eFileInterfaceType.TMG) And (Me.OtherDBAccess.ExtFileType <> modOpenDatabase.eFileInterfaceType.GEDCOM) And (Me.OtherDBAccess.ExtFileType <> modOpenDatabase.eFileInterfaceType.FHist) Then
                ' An error takes precedence over a warning, and a warning over success. If none of
                ' the three flags is set, no dialog is shown.
                If Me.pErrorFlag Then
                    MCommon.OutputToLog("Clooz document export completed with errors.", "", MCommon.eTypeLogMessage.Information, "Transfer.txt")

                    Dim msg As New frmGedcomReady("Transfer.txt", MSettings.User_App_Data_Path, "Clooz document export completed with errors.", Me.OtherDBAccess.ExtFileType)
                    ' Answering Yes asks the other database to resync before the grids are
                    ' reloaded below.
                    If msg.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                        Me.OtherDBAccess.SyncRefresh(True)
                    End If
                    msg.Close()
                ElseIf Me.pWarningFlag Then
                    MCommon.OutputToLog("Clooz document export completed with warnings.", "", MCommon.eTypeLogMessage.Information, "Transfer.txt")

                    Dim msg As New frmGedcomReady("Transfer.txt", MSettings.User_App_Data_Path, "Clooz document export completed with warnings.", Me.OtherDBAccess.ExtFileType)
                    If msg.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                        Me.OtherDBAccess.SyncRefresh(True)
                    End If
                    msg.Close()
                ElseIf Me.pSuccessfulFlag Then
                    MCommon.OutputToLog("Clooz document export completed successfully.", "", MCommon.eTypeLogMessage.Information, "Transfer.txt")

                    Dim msg As New frmGedcomReady("Transfer.txt", MSettings.User_App_Data_Path, "Clooz document export completed successfully.", Me.OtherDBAccess.ExtFileType)
                    If msg.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                        Me.OtherDBAccess.SyncRefresh(True)
                    End If
                    msg.Close()
                End If
            End If

            ' The other database and the local grid are both reloaded after every transfer that
            ' passed the return check, so the changes from the export are shown.
            RefreshOtherDB()
            Try
                ' The table is cleared before Fill so that the reload replaces its rows instead of
                ' adding to them. It is cleared by name but filled by index 0, so tblPeople must
                ' stay the first table in dsClooz.
                dsClooz.Tables("tblPeople").Clear()
                daDataAdapterP.Fill(dsClooz.Tables(0))

                gridPeople.Refetch()
                gridPeople.Refresh()
            Catch ex As Exception
                MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            End Try
            TransferInProgress = False
        ElseIf DataType = datarecType.Sources Then
            Try
                TransferInProgress = True
                ReturnVal = Me.OtherDBAccess.AcceptExportedSources(dr, True)
                If Not ReturnVal Then
                    TransferInProgress = False
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            End Try

            Application.DoEvents()

            If (Me.OtherDBAccess.ExtFileType <> modOpenDatabase.eFileInterfaceType.Legacy) And (Me.OtherDBAccess.ExtFileType <> modOpenDatabase.eFileInterfaceType.Clooz) And (Me.OtherDBAccess.ExtFileType <> modOpenDatabase.eFileInterfaceType.FTM) And (Me.OtherDBAccess.ExtFileType <> modOpenDatabase.eFileInterfaceType.TMG) And (Me.OtherDBAccess.ExtFileType <> modOpenDatabase.eFileInterfaceType.GEDCOM) And (Me.OtherDBAccess.ExtFileType <> modOpenDatabase.eFileInterfaceType.FHist) Then
                If Me.pErrorFlag Then
                    MCommon.OutputToLog("Clooz document export completed with errors.", "", MCommon.eTypeLogMessage.Information, "Transfer.txt")

                    Dim msg As New frmGedcomReady("Transfer.txt", MSettings.User_App_Data_Path, "Clooz document export completed with errors.", Me.OtherDBAccess.ExtFileType)
                    If msg.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                        Me.OtherDBAccess.SyncRefresh(True)
                    End If
                    msg.Close()
                ElseIf Me.pWarningFlag Then
                    MCommon.OutputToLog("Clooz document export completed with warnings.", "", MCommon.eTypeLogMessage.Information, "Transfer.txt")

                    Dim msg As New frmGedcomReady("Transfer.txt", MSettings.User_App_Data_Path, "Clooz document export completed with warnings.", Me.OtherDBAccess.ExtFileType)
                    If msg.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                        Me.OtherDBAccess.SyncRefresh(True)
                    End If
                    msg.Close()
                ElseIf Me.pSuccessfulFlag Then
                    MCommon.OutputToLog("Clooz document export completed successfully.", "", MCommon.eTypeLogMessage.Information, "Transfer.txt")

                    Dim msg As New frmGedcomReady("Transfer.txt", MSettings.User_App_Data_Path, "Clooz document export completed successfully.", Me.OtherDBAccess.ExtFileType)
                    If msg.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                        Me.OtherDBAccess.SyncRefresh(True)
                    End If
                    msg.Close()
                End If
            End If

            RefreshOtherDB()
            Try
                ' Runs the same reload for sources, which works only while tblSource stays at
                ' index 1 so that the clear and the fill reach the same table.
                dsClooz.Tables("tblSource").Clear()
                daDataAdapterS.Fill(dsClooz.Tables(1))

                gridSources.Refetch()
                gridSources.Refresh()
            Catch ex As Exception
                MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            End Try
            TransferInProgress = False
        End If

        ' Uses the same order of error, then warning, then success as above, but reports through
        ' message boxes. Process.Start opens the log file with whatever program the system
        ' associates with it.
        If Me.OtherDBAccess.ExtFileType = modOpenDatabase.eFileInterfaceType.Legacy Or Me.OtherDBAccess.ExtFileType = modOpenDatabase.eFileInterfaceType.Clooz Or Me.OtherDBAccess.ExtFileType = modOpenDatabase.eFileInterfaceType.FTM Or Me.OtherDBAccess.ExtFileType = modOpenDatabase.eFileInterfaceType.TMG Or Me.OtherDBAccess.ExtFileType = modOpenDatabase.eFileInterfaceType.FHist Or Me.OtherDBAccess.ExtFileType = modOpenDatabase.eFileInterfaceType.GEDCOM Then
            If pErrorFlag = True Then
                MCommon.OutputToLog("Clooz data export completed with errors.", "", MCommon.eTypeLogMessage.Information, "Transfer.txt")
                Dim dr1 As DialogResult = MessageBox.Show("Your data export completed with errors." & vbCrLf & "Do you want to view the export log?", "CLOOZ Database Export", MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                If dr1 = Windows.Forms.DialogResult.Yes Then System.Diagnostics.Process.Start(MSettings.User_App_Data_Path & "\Transfer.txt")
            ElseIf pWarningFlag = True Then
                MCommon.OutputToLog("Clooz data export completed with warnings.", "", MCommon.eTypeLogMessage.Information, "Transfer.txt")
                Dim dr1 As DialogResult = MessageBox.Show("Your data export completed with warnings." & vbCrLf & "Do you want to view the export log?", "CLOOZ Database Export", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                If dr1 = Windows.Forms.DialogResult.Yes Then System.Diagnostics.Process.Start(MSettings.User_App_Data_Path & "\Transfer.txt")
            ElseIf pSuccessfulFlag = True Then
                MCommon.OutputToLog("Clooz data export was successfully completed.", "", MCommon.eTypeLogMessage.Information, "Transfer.txt")
                ' Only a successful run clears the local check marks and moves focus to Close;
                ' after errors or warnings the check marks stay in place.
                lblAction.Text = "Data export completed."
                Me.btnClose.Select()

                'clear check marks
                ClearAllClooz()

                ' The success message box appears only when the "Show log on success" setting read
                ' at the start is true.
                If showdialog = True Then
                    Dim dr1 As DialogResult = MessageBox.Show("The data export has been successsfully completed." & vbCrLf & "Do you want to view the export log?", "CLOOZ Database Export", MessageBoxButtons.YesNo, MessageBoxIcon.None)
                    If dr1 = Windows.Forms.DialogResult.Yes Then System.Diagnostics.Process.Start(MSettings.User_App_Data_Path & "\Transfer.txt")
                End If
            End If
        End If
    End Sub

End Class
