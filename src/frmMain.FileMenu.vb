' Implements the main form's File menu: creating, opening and closing the database, zipping it to
' an archive, restoring an archive, compacting, exiting, and reopening recent files, plus the
' shutdown routine. The handlers share form-level state: the two data access objects gclsDAClooz
' and gclsDALegacy, the database path gstrCloozDBName, the settings table ghtSettings and the
' current view genmViewType. Archive and compact follow one order: save the layout, collapse the
' explorer bar groups, close and dispose both connections, drop the data access objects and force
' garbage collection, work on the database file, then rebuild the objects with
' CreateConnections(False) and redraw the People view. ApplicationClose releases the connections
' before it runs the optional archive and compact steps on exit.
Option Strict On
#Region "Imports statements"
Imports System.IO
Imports Janus.Windows.ExplorerBar
#End Region
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shuts the application down in stages. When fullshutdown is False, it only saves layout and
	''' settings and closes the Clooz connection. When it is True, it also releases the legacy
	''' connection and the grid, then runs the archive and compact steps that are switched on in
	''' ghtSettings.
	''' </summary>
	Private Sub ApplicationClose(ByVal fullshutdown As Boolean)

		' Layout and settings are written first, while the data connections are still open.
		If gbSaveLayoutonExit Then
			'Save the form ID info
			SaveFormDisplay()
			SaveLayout(genmViewType)
			SettingsSave(ghtSettings)
		End If

		' The nested Nothing checks let this run when the data access object or its connection was
		' never created or has already been cleared.
		If Not (gclsDAClooz Is Nothing) Then
			If Not (gclsDAClooz.Connection Is Nothing) Then
				gclsDAClooz.ConnectionClose()
				gclsDAClooz.Connection.Dispose()
				gclsDAClooz.Connection = Nothing
			End If
		End If

		' A partial shutdown stops here, so the legacy connection and the grid stay as they are.
		If Not (fullshutdown) Then
			Exit Sub
		End If


		If Not (gclsDALegacy Is Nothing) Then
			If Not (gclsDALegacy.Connection Is Nothing) Then
				gclsDALegacy.ConnectionClose()
				gclsDALegacy.Connection.Dispose()
				gclsDALegacy.Connection = Nothing
			End If
		End If

		' The grid structure is cleared and the UI disabled before the data access references are
		' dropped.
		grdMain.ClearStructure()
		CloozEnable(False)
		gclsDAClooz = Nothing
		gclsDALegacy = Nothing

		' Collect, wait for finalizers, collect again: objects that are no longer referenced are
		' finalized before the database file is zipped or compacted.
		GC.Collect()
		GC.WaitForPendingFinalizers()
		GC.Collect()

		'If specified, archive on app closing
		If CBool(ghtSettings("Archive Database on Exit")) Then
			Try
				' The suggested archive name is the database file name without its folder or
				' extension.
				Dim strDefaultArchiveName As String = Path.GetFileNameWithoutExtension(gstrCloozDBName)

				dlgSave.Title = "Enter name of archive file"

				If CBool(ghtSettings("Append date to archive filenames")) Then
					' The month and day are not zero-padded, so a database "Family.mdb" with month
					' 3 and day 7 gives "Family <year>-3-7".
					dlgSave.FileName = String.Format("{0} {1}-{2}-{3}", strDefaultArchiveName, Now.Year.ToString, Now.Month().ToString, Now.Day.ToString)
				Else
					dlgSave.FileName = strDefaultArchiveName
				End If

				dlgSave.Filter = "Zip Archives (*.zip)|*.zip"

				' If the dialog is cancelled, no archive is made, but the compact step below still
				' runs.
				If dlgSave.ShowDialog() = DialogResult.OK Then
					Me.Cursor = Cursors.WaitCursor

					Try
						' If an existing archive cannot be deleted, Exit Sub leaves the routine,
						' so compaction on exit is skipped as well.
						If File.Exists(dlgSave.FileName) Then File.Delete(dlgSave.FileName)
					Catch except As Exception
						Me.Cursor = Cursors.Arrow
						MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "The existing archive file (" & dlgSave.FileName & ") could not be deleted." & ControlChars.CrLf & "Source: " & except.TargetSite.ReflectedType.Name & "." & except.TargetSite.Name & ControlChars.CrLf & "Description: " & except.Message, MsgBoxStyle.Critical, "File Archive Error")
						Exit Sub
					End Try

					Dim oZip As New cZIPFile

					' ".zip" is appended unless the name already ends with it: "Backup" becomes
					' "Backup.zip" and "Backup.zip" is kept. EndsWith is case-sensitive, so
					' "Backup.ZIP" becomes "Backup.ZIP.zip".
					oZip.ZipFile(gstrCloozDBName, CStr(IIf(dlgSave.FileName.EndsWith(".zip"), dlgSave.FileName, dlgSave.FileName & ".zip")), 6)
					' Zip errors are read from the object's Exception property rather than caught.
					If Not (oZip.Exception Is Nothing) Then
						MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & oZip.Exception.TargetSite.ReflectedType.Name & "." & oZip.Exception.TargetSite.Name & ControlChars.CrLf & "Description: " & oZip.Exception.Message, MsgBoxStyle.Critical, "Zip Error")
					End If
					Me.Cursor = Cursors.Arrow
				End If
			Catch except As Exception
				Me.Cursor = Cursors.Arrow
				MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & except.TargetSite.ReflectedType.Name & "." & except.TargetSite.Name & ControlChars.CrLf & "Description: " & except.Message, MsgBoxStyle.Critical, "File Archive Error")
			End Try
		End If

		'If specified, compact on app closing

		If CBool(ghtSettings("Compact Database on Exit")) Then
			Try
				Me.Cursor = Cursors.WaitCursor

				Try
					' A TargetInvocationException from compaction gets its own exclusive-access
					' message; any other exception shows its own text.
					CompactAccessDB(gstrCloozDBName)

				Catch jet_except As System.Reflection.TargetInvocationException
					MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & jet_except.TargetSite.ReflectedType.Name & "." & jet_except.TargetSite.Name & ControlChars.CrLf & "Description: Compacting '" & gstrCloozDBName & "' requires exclusive access to database. Check that all other applications (like MS Access) are closed.", MsgBoxStyle.Critical, "Error")
				Catch jet_except As Exception
					MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & jet_except.TargetSite.ReflectedType.Name & "." & jet_except.TargetSite.Name & ControlChars.CrLf & "Description: " & jet_except.Message, MsgBoxStyle.Critical, "Jet Compaction Error")
				End Try

				Me.Cursor = Cursors.Arrow
			Catch except As Exception
				Me.Cursor = Cursors.Arrow
				MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & except.TargetSite.ReflectedType.Name & "." & except.TargetSite.Name & ControlChars.CrLf & "Description: " & except.Message, MsgBoxStyle.Critical, "File Compaction Error")
			End Try
		End If

	End Sub

	''' <summary>
	''' Starts a new database unless the license has expired, in which case only the expiration
	''' message is shown.
	''' </summary>
	Private Sub mnuFile_New_Database_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_New.Click

		If (gblnExpiredLicense) Then
			ShowExpirationMsg()
		Else
			Try

				'Save the current view layout
				SaveLayout(genmViewType)

				' An empty path, no file name and OpenNew let SelectDatabase prompt for the new
				' database. The layout was saved first so the current view is kept before
				' switching.
				SelectDatabase("", Nothing, frmSelectOpenAction.OpenActionEnum.OpenNew, eFileInterfaceType.None)

			Catch ex As Exception
				MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
				' After a failure the main form is reset so it is not left half-loaded.
				Call ResetMain()
			End Try
		End If
	End Sub

	Private Sub mnuFile_Open_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Open.Click

		If (gblnExpiredLicense) Then
			ShowExpirationMsg()
		Else

			Try

				'Save the current view layout
				SaveLayout(genmViewType)

				' This is the same as New except that the OpenExisting action is passed.
				SelectDatabase("", Nothing, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)

			Catch ex As Exception
				MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
				Call ResetMain()
			End Try
		End If

	End Sub

	''' <summary>
	''' Closes the open database: both connections are closed, but the data access objects are kept
	''' for the next open. The grid is unbound, the UI disabled and the title reset, and then the
	''' open-action choice is shown again.
	''' </summary>
	Private Sub mnuFile_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Close.Click

		Try

			gclsDAClooz.ConnectionClose()
			gclsDALegacy.ConnectionClose()

			grdMain.SetDataBinding(Nothing, Nothing)

			CloozEnable(False)
			Me.Text = "Clooz"

			SelectOpenAction()

		Catch ex As Exception
			MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
		End Try
	End Sub

	''' <summary>
	''' Zips the current database file. The connections must be released first, and they are rebuilt
	''' afterwards so the app stays usable.
	''' </summary>
	Private Sub mnuFile_Archive_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Archive.Click

		Try

			Me.SaveLayout(genmViewType)

			Dim grp As ExplorerBarGroup
			For Each grp In Me.expBar.Groups
				If grp.Expanded Then
					grp.Expanded = False
				End If
			Next

			Dim strDefaultArchiveName As String = Path.GetFileNameWithoutExtension(gstrCloozDBName)

			dlgSave.Title = "Enter name of archive file"

			If CBool(ghtSettings("Append date to archive filenames")) Then
				dlgSave.FileName = String.Format("{0} {1}-{2}-{3}", strDefaultArchiveName, Now.Year.ToString, Now.Month().ToString, Now.Day.ToString)
			Else
				dlgSave.FileName = strDefaultArchiveName
			End If

			dlgSave.Filter = "Zip Archives (*.zip)|*.zip"

			' On cancel nothing is closed, so gclsDAClooz is still set and the Finally block does
			' nothing.
			If dlgSave.ShowDialog() = DialogResult.OK Then

				Me.Cursor = Cursors.WaitCursor

				' Connections are closed, disposed and set to Nothing, and then the data access
				' objects themselves are dropped, so nothing keeps a reference to the database
				' file.
				gclsDAClooz.ConnectionClose()
				gclsDALegacy.ConnectionClose()

				'need to 1) dispose of them and 2) set them to nothing
				'to clean up resources
				gclsDAClooz.Connection.Dispose()
				gclsDAClooz.Connection = Nothing
				gclsDALegacy.Connection.Dispose()
				gclsDALegacy.Connection = Nothing

				gclsDAClooz = Nothing
				gclsDALegacy = Nothing

				CloozEnable(False)

				GC.Collect()
				GC.WaitForPendingFinalizers()
				GC.Collect()

				' An existing file with exactly the chosen name is removed before zipping.
				If File.Exists(dlgSave.FileName) Then
					File.Delete(dlgSave.FileName)
				End If

				'add .zip extension if it doesn't already exist
				Dim oZip As New cZIPFile
				oZip.ZipFile(gstrCloozDBName, CStr(IIf(dlgSave.FileName.EndsWith(".zip"), dlgSave.FileName, dlgSave.FileName & ".zip")), 6)
				If Not (oZip.Exception Is Nothing) Then
					MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & oZip.Exception.TargetSite.ReflectedType.Name & "." & oZip.Exception.TargetSite.Name & ControlChars.CrLf & "Description: " & oZip.Exception.Message, MsgBoxStyle.Critical, "Error")
				End If

				' Fresh data access objects are built and reconnected with
				' CreateConnections(False) once the file has been zipped.
				gclsDAClooz = New COLEDBDataAccess
				gclsDALegacy = New COLEDBDataAccess

				CreateConnections(False)

				'DA Open
				CloozEnable(True)

				' The view always returns to People. gbTreeDataView is cleared only when the view
				' actually changes.
				If genmViewType <> CBLCommon.enmViewTypes.vtPeople Then
					genmViewType = CBLCommon.enmViewTypes.vtPeople
					gbTreeDataView = Nothing
				End If
				LoadLayout(genmViewType)
				CreateView(genmViewType)
				Me.Cursor = Cursors.Arrow


			End If

		Catch ex As Exception
			Me.Cursor = Cursors.Arrow
			MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
		Finally

			' If an exception struck after the objects were set to Nothing but before they were
			' rebuilt, they are rebuilt here. The view type is not reset on this path.
			If (gclsDAClooz Is Nothing) Then
				'this is needed to set up the connections again, since
				'the connections were closed and the DAs were set to nothing

				gclsDAClooz = New COLEDBDataAccess
				gclsDALegacy = New COLEDBDataAccess
				CreateConnections(False)

				CloozEnable(True)

				LoadLayout(genmViewType)
				CreateView(genmViewType)

				Me.Cursor = Cursors.Arrow
			End If

		End Try

	End Sub

	''' <summary>
	''' Unzips an archive into a folder the user picks, then offers to open the result. Blocked when
	''' the license has expired.
	''' </summary>
	Private Sub mnuFile_Restore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Restore.Click

		If (gblnExpiredLicense) Then
			ShowExpirationMsg()
		Else

			Try

				'this is to prevent files from being overwritten

				If MessageBox.Show("If you are trying to restore your currently opened database you have to close it first. Continue?", "Attention!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = DialogResult.No Then
					' Answering No leaves the handler without saving the layout or changing
					' anything.
					Exit Try
				End If

				Me.SaveLayout(genmViewType)

				Dim grp As ExplorerBarGroup
				For Each grp In Me.expBar.Groups
					If grp.Expanded Then
						grp.Expanded = False
					End If
				Next

				dlgOpen.Title = "Select existing archive to restore"
				' The filter also lists all files, so archives without a .zip extension can be
				' chosen.
				dlgOpen.Filter = "Archive Files (*.zip;*.*)|*.zip;*.*"
				dlgOpen.FileName = ""

				Dim strArchiveFile As String

				If dlgOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then
					'the archive can always be restored to a different location

					strArchiveFile = dlgOpen.FileName

					dlgFolder.Description = "Select folder for restored database files"
					' The folder browser starts at My Computer, so the archive can be restored to
					' any drive or folder.
					dlgFolder.RootFolder = Environment.SpecialFolder.MyComputer
					dlgFolder.ShowNewFolderButton = True

					If dlgFolder.ShowDialog() = Windows.Forms.DialogResult.OK Then

						Dim strRestoreFolder As String = dlgFolder.SelectedPath

						Me.Cursor = Cursors.WaitCursor

						Dim ounzip As New cUNZIPFile
						' The restored files go into the chosen folder. The current connections
						' are not closed here; the prompt above asks the user to close the
						' database first.
						ounzip.UnZip(strArchiveFile, strRestoreFolder, True, "")

						Me.Cursor = Cursors.Arrow

						' The view is reset to People before the optional open, so the restored
						' database opens in that view.
						If genmViewType <> CBLCommon.enmViewTypes.vtPeople Then
							genmViewType = CBLCommon.enmViewTypes.vtPeople
							gbTreeDataView = Nothing
						End If
						' Only Yes opens the restored database, passing its folder as the first
						' argument. No and Cancel both leave things as they are.
						If MsgBox("Database was restored successfully. Open restored database?", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
							SelectDatabase(strRestoreFolder, Nothing, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)
						End If
					End If
				End If

			Catch ex As Exception
				Me.Cursor = Cursors.Arrow
				MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
			End Try

		End If

	End Sub

	''' <summary>
	''' Compacts the database file. It uses the same release, GC and rebuild sequence as Archive,
	''' but runs without a dialog.
	''' </summary>
	Private Sub mnuFile_Compact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Compact.Click

		Try
			Me.SaveLayout(genmViewType)

			Dim grp As ExplorerBarGroup
			For Each grp In Me.expBar.Groups
				If grp.Expanded Then
					grp.Expanded = False
				End If
			Next

			Me.Cursor = Cursors.WaitCursor

			gclsDAClooz.ConnectionClose()
			gclsDALegacy.ConnectionClose()


			'need to 1) dispose of them and 2) set them to nothing
			'to clean up resources
			gclsDAClooz.Connection.Dispose()
			gclsDAClooz.Connection = Nothing
			gclsDALegacy.Connection.Dispose()
			gclsDALegacy.Connection = Nothing

			gclsDAClooz = Nothing
			gclsDALegacy = Nothing

			CloozEnable(False)

			GC.Collect()
			GC.WaitForPendingFinalizers()
			GC.Collect()

			Try
				' An empty database path skips compaction, but the connections are still rebuilt
				' below.
				If gstrCloozDBName <> "" Then CompactAccessDB(gstrCloozDBName)

			Catch jet_except As System.Reflection.TargetInvocationException
				MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & jet_except.TargetSite.ReflectedType.Name & "." & jet_except.TargetSite.Name & ControlChars.CrLf & "Description: Compacting '" & gstrCloozDBName & "' requires exclusive access to database. Check that all other applications (like MS Access) are closed.", MsgBoxStyle.Critical, "Error")
			Catch jet_except As Exception
				MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & jet_except.TargetSite.ReflectedType.Name & "." & jet_except.TargetSite.Name & ControlChars.CrLf & "Description: " & jet_except.Message, MsgBoxStyle.Critical, "Error")
			End Try

			' Unlike Archive, there is no Finally rebuild. An exception between the release and
			' this point leaves both data access objects as Nothing.
			gclsDAClooz = New COLEDBDataAccess
			gclsDALegacy = New COLEDBDataAccess

			CreateConnections(False)

			'DA Open
			CloozEnable(True)

			If genmViewType <> CBLCommon.enmViewTypes.vtPeople Then
				genmViewType = CBLCommon.enmViewTypes.vtPeople
				gbTreeDataView = Nothing
			End If
			LoadLayout(genmViewType)
			CreateView(genmViewType)
			Me.Cursor = Cursors.Arrow


		Catch ex As Exception
			Me.Cursor = Cursors.Arrow
			MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
		End Try

	End Sub

	''' <summary>
	''' Closes the main form. Any exception during closing is shown in a message box.
	''' </summary>
	Private Sub mnuFile_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click

		Try

			Me.Close()

		Catch ex As Exception
			MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
		End Try
	End Sub

	''' <summary>
	''' Opens the first recent-file entry. Its menu text is passed to SelectDatabase as the file,
	''' after the current layout is saved.
	''' </summary>
	Private Sub mnuMRU1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMRU1.Click

		Try
			SaveLayout(genmViewType)

			SelectDatabase("", mnuMRU1.Text, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)

		Catch ex As Exception
			MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
		End Try
	End Sub

	''' <summary>
	''' This is the same as the first entry, but uses the second recent-file item's text.
	''' </summary>
	Private Sub mnuMRU2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMRU2.Click

		Try
			SaveLayout(genmViewType)
			SelectDatabase("", mnuMRU2.Text, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)

		Catch ex As Exception
			MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
		End Try
	End Sub

	''' <summary>
	''' This is the same as the first entry, but uses the third recent-file item's text.
	''' </summary>
	Private Sub mnuMRU3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMRU3.Click

		Try
			SaveLayout(genmViewType)

			SelectDatabase("", mnuMRU3.Text, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)

		Catch ex As Exception
			MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
		End Try
	End Sub

	''' <summary>
	''' This is the same as the first entry, but uses the fourth recent-file item's text.
	''' </summary>
	Private Sub mnuMRU4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMRU4.Click

		Try
			SaveLayout(genmViewType)
			SelectDatabase("", mnuMRU4.Text, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)

		Catch ex As Exception
			MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
		End Try
	End Sub

End Class
