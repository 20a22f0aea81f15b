''' <summary>
''' Options dialog that copies the values in the shared settings table MSettings.ghtSettings, plus
''' the attached-files root held in the system database, into its controls on Load, and copies them
''' back on Closing. The mblnCancel flag links the buttons to the save: Cancel sets it and closes,
''' so Closing skips every write, while Exit, Reset and closing from the title bar leave it False,
''' so Closing writes each control back and calls MSettings.SettingsSave once. The user-name change
''' and the folder pickers act on their own: the name goes into the globals and the table at once,
''' and the folder buttons only fill text boxes that Closing later normalizes.
''' </summary>
Public Class frmOptions

    ''' <summary>
    ''' Closing reads this to decide whether to save. Only btnCancel_Click sets it to True, and that
    ''' handler closes the form at once.
    ''' </summary>
    Private mblnCancel As Boolean = False

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Booleans are stored as the strings "True"/"False" and turned back with CType. VB's
        ' string-to-Boolean conversion also accepts numeric text, so "1" becomes True and "0"
        ' becomes False, which the month CAPS key below relies on.
        If CType(MSettings.ghtSettings.Item("Use previous DB"), Boolean) = True Then
            optDBOpenPrev.Checked = True
        Else
            optDBOpenNew.Checked = True
        End If

        lblCurrentUser.Text = "Current user:  " & MCommon.gstrUserName

        If CType(MSettings.ghtSettings.Item("Use previous User Name"), Boolean) = True Then
            optUserNamePrev.Checked = True
        Else
            optUserNameNew.Checked = True
        End If

        ' Check boxes are only ever set here, never cleared, so each one keeps its designer
        ' default when its key is not True.
        If CType(MSettings.ghtSettings.Item("Compact Database on Exit"), Boolean) = True Then
            chkCompactOnExit.Checked = True
        End If

        If CType(MSettings.ghtSettings.Item("Archive Database on Exit"), Boolean) = True Then
            chkArchiveOnExit.Checked = True
        End If

        If CType(MSettings.ghtSettings.Item("Append date to archive filenames"), Boolean) = True Then
            chkArchiveDate.Checked = True
        End If

        If CType(MSettings.ghtSettings.Item("Alert on compaction failures"), Boolean) = True Then
            chkAlertCompact.Checked = True
        End If

        If CType(MSettings.ghtSettings.Item("Cite source for names"), Boolean) = True Then
            chkboxCiteSrcForName.Checked = True
        End If

        If CType(MSettings.ghtSettings.Item("Source Splitter"), Boolean) = True Then
            chkSrcSplitter.Checked = True
        End If

        ' The table value is assigned straight to the NumericUpDown, which raises an exception if
        ' the value falls outside the control's Minimum..Maximum range.
        numMaxMRUs.Value = CType(MSettings.ghtSettings.Item("MAX number of MRUs"), Decimal)

        ' The working root directory comes from the system database, while the default root comes
        ' from the settings table. Closing writes each back to its own store.
        txtRootDir.Text = MCommon.SystemDBInfoGet("FileRootDirectory")
        txtRootDirDef.Text = CType(MSettings.ghtSettings.Item("Attached files root directory"), String)

        ' Index 0 is the fallback when the key is empty. Otherwise the stored text is the
        ' SelectedIndex saved by Closing, so "2" selects the third entry.
        cboMonthName.SelectedIndex = 0
        If MSettings.ghtSettings.Item("Month format in date conversions") <> "" Then
            cboMonthName.SelectedIndex = Integer.Parse(CType(MSettings.ghtSettings.Item("Month format in date conversions"), String))
        End If

        If CType(MSettings.ghtSettings.Item("Use CAPS for month name"), Boolean) = True Then
            chkMonthCAPS.Checked = True
        End If


        ' An empty value or "1" checks the icon option and "0" checks no-update. Any other text
        ' leaves both unchecked, and Closing then writes nothing, so the stored value survives.
        If MSettings.ghtSettings.Item("APP Updates") = "" Or MSettings.ghtSettings.Item("APP Updates") = "1" Then
            radioICONupdate.Checked = True
        ElseIf MSettings.ghtSettings.Item("APP Updates") = "0" Then
            radioNoUpdate.Checked = True
        End If

        ' Anything other than "Label", including empty, is treated as "Title", and that value is
        ' written into the shared table during Load. So the table already holds it even if the
        ' user cancels.
        If MSettings.ghtSettings.Item("Source List Content") = "Label" Then
            optSourceLabel.Checked = True
        Else
            optSourceTitle.Checked = True
            MSettings.ghtSettings.Item("Source List Content") = "Title"
        End If

        If CType(MSettings.ghtSettings.Item("Warn for dupl PFN"), Boolean) = True Then
            chkDuplPFN.Checked = True
        End If
        If CType(MSettings.ghtSettings.Item("Warn for missing PFN"), Boolean) = True Then
            chkMsgPFN.Checked = True
        End If

        If CType(MSettings.ghtSettings.Item("Auto Fill Vitals"), Boolean) = True Then
            chkboxAutoVital.Checked = True
        End If
        If CType(MSettings.ghtSettings.Item("Ask Overwrite Birth Vital"), Boolean) = True Then
            chkboxAskBirth.Checked = True
        End If
        If CType(MSettings.ghtSettings.Item("Ask Overwrite Marriage Vital"), Boolean) = True Then
            chkboxAskMarriage.Checked = True
        End If
        If CType(MSettings.ghtSettings.Item("AskOverwrite Death Vital"), Boolean) = True Then
            chkboxAskDeath.Checked = True
        End If

        ' Each census key that is True checks its option, and none is cleared. The keys must match
        ' the spellings Closing writes, for example "Nrowegian Census", or a saved choice will not
        ' be read back.
        If CType(MSettings.ghtSettings.Item("Canadian Census"), Boolean) = True Then
            optCanada.Checked = True
        End If
        If CType(MSettings.ghtSettings.Item("German Census"), Boolean) = True Then
            optGermany.Checked = True
        End If
        If CType(MSettings.ghtSettings.Item("Irish Census"), Boolean) = True Then
            optIreland.Checked = True
        End If
        If CType(MSettings.ghtSettings.Item("Nrowegian Census"), Boolean) = True Then
            optNorway.Checked = True
        End If
        If CType(MSettings.ghtSettings.Item("French Census"), Boolean) = True Then
            optFrance.Checked = True
        End If
        If CType(MSettings.ghtSettings.Item("UK Census"), Boolean) = True Then
            optUK.Checked = True
        End If
        If CType(MSettings.ghtSettings.Item("US Census"), Boolean) = True Then
            optUS.Checked = True
        End If

        ' Unlike the check boxes above, these three set both states, so a False or
        ' unconvertible-to-True key overrides any designer default.
        If CType(MSettings.ghtSettings.Item("Show expiration warning"), Boolean) = True Then
            chkbxShowExpireWarning.Checked = True
        Else : chkbxShowExpireWarning.Checked = False
        End If

        If CType(MSettings.ghtSettings.Item("Do not use Internet Explorer"), Boolean) = True Then
            chkboxDoNotUseIE.Checked = True
        Else : chkboxDoNotUseIE.Checked = False
        End If

        If CType(MSettings.ghtSettings.Item("Show log on success"), Boolean) = True Then
            chkShowLogSuccess.Checked = True
        Else : chkShowLogSuccess.Checked = False
        End If

        ' The key spelling "Days til exipiration" is the same one Closing writes.
        numDaysTilExpire.Value = CType(MSettings.ghtSettings.Item("Days til exipiration"), Decimal)


        ' "GRID" and "TREE" pick their option, and any other value, including empty, falls back to
        ' the grid view.
        If MSettings.ghtSettings.Item("Show tree as default") = "GRID" Then
            optGridDisplay.Checked = True
            optTreeDisplay.Checked = False
        ElseIf MSettings.ghtSettings.Item("Show tree as default") = "TREE" Then
            optGridDisplay.Checked = False
            optTreeDisplay.Checked = True
        Else
            optGridDisplay.Checked = True
            optTreeDisplay.Checked = False
        End If

        ' Clears the flag at the end of Load, so a close that comes from anywhere other than
        ' Cancel saves.
        mblnCancel = False
    End Sub

    ''' <summary>
    ''' Marks the close as cancelled before Close raises Closing, so no setting is written.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnCancel = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the flag so Closing saves every option.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        mblnCancel = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close path. e.Cancel is never set, so the form always closes, and the writes
    ''' happen only when mblnCancel is False.
    ''' </summary>
    Private Sub frmOptions_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        If mblnCancel = False Then

            'DB open options
            If optDBOpenPrev.Checked = True Then
                ' Booleans are written as "True"/"False" strings, the form that the CType
                ' conversions in Load read back.
                MSettings.ghtSettings.Item("Use previous DB") = "True"
            Else
                MSettings.ghtSettings.Item("Use previous DB") = "False"
            End If

            ' User name options
            If optUserNamePrev.Checked = True Then
                MSettings.ghtSettings.Item("Use previous User Name") = "True"
            Else
                MSettings.ghtSettings.Item("Use previous User Name") = "False"
            End If

            If chkCompactOnExit.Checked = True Then
                MSettings.ghtSettings.Item("Compact Database on Exit") = "True"
            Else
                MSettings.ghtSettings.Item("Compact Database on Exit") = "False"
            End If

            If chkArchiveOnExit.Checked = True Then
                MSettings.ghtSettings.Item("Archive Database on Exit") = "True"
            Else
                MSettings.ghtSettings.Item("Archive Database on Exit") = "False"
            End If

            If chkArchiveDate.Checked = True Then
                MSettings.ghtSettings.Item("Append date to archive filenames") = "True"
            Else
                MSettings.ghtSettings.Item("Append date to archive filenames") = "False"
            End If

            If chkAlertCompact.Checked = True Then
                MSettings.ghtSettings.Item("Alert on compaction failures") = "True"
            Else
                MSettings.ghtSettings.Item("Alert on compaction failures") = "False"
            End If

            If chkboxCiteSrcForName.Checked = True Then
                MSettings.ghtSettings.Item("Cite source for names") = "True"
            Else
                MSettings.ghtSettings.Item("Cite source for names") = "False"
            End If

            If chkSrcSplitter.Checked = True Then
                MSettings.ghtSettings.Item("Source Splitter") = "True"
            Else
                MSettings.ghtSettings.Item("Source Splitter") = "False"
            End If

            ' Both paths are trimmed and given a trailing backslash, but only when they are not
            ' empty. For example, " C:\Docs " becomes "C:\Docs\", while a blank box stays ""
            ' rather than turning into "\".
            Dim strRootPath As String = txtRootDir.Text.Trim
            Dim strRootPathDef As String = txtRootDirDef.Text.Trim
            If (Not strRootPath.EndsWith("\")) And strRootPath.Length > 0 Then
                strRootPath = strRootPath & "\"
            End If
            If (Not strRootPathDef.EndsWith("\")) And strRootPathDef.Length > 0 Then
                strRootPathDef = strRootPathDef & "\"
            End If

            ' Stores the Decimal itself rather than text, and Load converts it back with CType to
            ' Decimal.
            MSettings.ghtSettings.Item("MAX number of MRUs") = numMaxMRUs.Value
            ' The working root is written to the system database and also copied into
            ' MCommon.gbFileRootDirectory, so code that reads the global sees the new path at
            ' once. The default root goes only into the settings table.
            MCommon.SystemDBInfoSetValue("FileRootDirectory", strRootPath)
            MSettings.ghtSettings.Item("Attached files root directory") = strRootPathDef

            MCommon.gbFileRootDirectory = strRootPath


            ' Saved as index text, which Load parses back with Integer.Parse. If nothing is
            ' selected, "-1" is stored.
            MSettings.ghtSettings.Item("Month format in date conversions") = cboMonthName.SelectedIndex.ToString

            ' This key is stored as "1"/"0" rather than "True"/"False". Load still reads it
            ' correctly because the Boolean conversion accepts numeric strings.
            If chkMonthCAPS.Checked = True Then
                MSettings.ghtSettings.Item("Use CAPS for month name") = "1"
            Else
                MSettings.ghtSettings.Item("Use CAPS for month name") = "0"
            End If

            ' If neither update option is checked, which happens after Load met an unknown value,
            ' the key is left untouched.
            If radioNoUpdate.Checked = True Then
                MSettings.ghtSettings.Item("APP Updates") = "0"
            ElseIf radioICONupdate.Checked = True Then
                MSettings.ghtSettings.Item("APP Updates") = "1"
            End If

            ' As with the update options, the key is written only when one of the two source
            ' options is checked.
            If optSourceTitle.Checked = True Then
                MSettings.ghtSettings.Item("Source List Content") = "Title"
            ElseIf optSourceLabel.Checked = True Then
                MSettings.ghtSettings.Item("Source List Content") = "Label"
            End If

            If chkMsgPFN.Checked = True Then
                MSettings.ghtSettings.Item("Warn for missing PFN") = "True"
            Else
                MSettings.ghtSettings.Item("Warn for missing PFN") = "False"
            End If

            If chkDuplPFN.Checked = True Then
                MSettings.ghtSettings.Item("Warn for dupl PFN") = "True"
            Else
                MSettings.ghtSettings.Item("Warn for dupl PFN") = "False"
            End If

            If chkboxAutoVital.Checked = True Then
                MSettings.ghtSettings.Item("Auto Fill Vitals") = "True"
            Else
                MSettings.ghtSettings.Item("Auto Fill Vitals") = "False"
            End If

            If chkboxAskBirth.Checked = True Then
                MSettings.ghtSettings.Item("Ask Overwrite Birth Vital") = "True"
            Else
                MSettings.ghtSettings.Item("Ask Overwrite Birth Vital") = "False"
            End If

            If chkboxAskMarriage.Checked = True Then
                MSettings.ghtSettings.Item("Ask Overwrite Marriage Vital") = "True"
            Else
                MSettings.ghtSettings.Item("Ask Overwrite Marriage Vital") = "False"
            End If

            If chkboxAskDeath.Checked = True Then
                MSettings.ghtSettings.Item("AskOverwrite Death Vital") = "True"
            Else
                MSettings.ghtSettings.Item("AskOverwrite Death Vital") = "False"
            End If

            ' Each census key is written on its own from its option, so the table holds one
            ' True/False entry per country rather than a single selected value.
            If optCanada.Checked = True Then
                MSettings.ghtSettings.Item("Canadian Census") = "True"
            Else
                MSettings.ghtSettings.Item("Canadian Census") = "False"
            End If
            If optFrance.Checked = True Then
                MSettings.ghtSettings.Item("French Census") = "True"
            Else
                MSettings.ghtSettings.Item("French Census") = "False"
            End If
            If optGermany.Checked = True Then
                MSettings.ghtSettings.Item("German Census") = "True"
            Else
                MSettings.ghtSettings.Item("German Census") = "False"
            End If
            If optIreland.Checked = True Then
                MSettings.ghtSettings.Item("Irish Census") = "True"
            Else
                MSettings.ghtSettings.Item("Irish Census") = "False"
            End If
            If optNorway.Checked = True Then
                MSettings.ghtSettings.Item("Nrowegian Census") = "True"
            Else
                MSettings.ghtSettings.Item("Nrowegian Census") = "False"
            End If
            If optUK.Checked = True Then
                MSettings.ghtSettings.Item("UK Census") = "True"
            Else
                MSettings.ghtSettings.Item("UK Census") = "False"
            End If
            If optUS.Checked = True Then
                MSettings.ghtSettings.Item("US Census") = "True"
            Else
                MSettings.ghtSettings.Item("US Census") = "False"
            End If

            ' Stored as a Decimal in the same way as the MRU count.
            MSettings.ghtSettings.Item("Days til exipiration") = numDaysTilExpire.Value

            If chkbxShowExpireWarning.Checked = True Then
                MSettings.ghtSettings.Item("Show expiration warning") = "True"
            Else
                MSettings.ghtSettings.Item("Show expiration warning") = "False"
            End If

            If chkboxDoNotUseIE.Checked = True Then
                MSettings.ghtSettings.Item("Do not use Internet Explorer") = "True"
            Else
                MSettings.ghtSettings.Item("Do not use Internet Explorer") = "False"
            End If

            If chkShowLogSuccess.Checked = True Then
                MSettings.ghtSettings.Item("Show log on success") = "True"
            Else
                MSettings.ghtSettings.Item("Show log on success") = "False"
            End If


            ' If neither display option is checked the previous value stays. Load always checks
            ' one, so in practice one of the two strings is written.
            If optGridDisplay.Checked = True Then
                MSettings.ghtSettings.Item("Show tree as default") = "GRID"
            ElseIf optTreeDisplay.Checked = True Then
                MSettings.ghtSettings.Item("Show tree as default") = "TREE"
            End If


            ' Saves the whole table once, after every key has been updated. The user name set by
            ' btnChange_Click is saved here too if it is still in the table.
            MSettings.SettingsSave(MSettings.ghtSettings)
        End If

    End Sub

    ''' <summary>
    ''' Asks for a new user name in a modal input form. The name is applied only when that form
    ''' reports IsClosedOK and the text is not empty. The global, the label and the "User Name" key
    ''' change right away, so pressing Cancel on this dialog does not undo them.
    ''' </summary>
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        Dim frmInput As Clooz.frmInput
        Dim strUserName As String = Nothing
        Try

            frmInput = New Clooz.frmInput

            frmInput.Text = "Please enter new user name"

            frmInput.ShowDialog()

            If frmInput.IsClosedOK = True Then
                ' Only a truly empty string is refused. The text is not trimmed, so a name of
                ' spaces is accepted.
                If frmInput.txtValue.Text = "" Then
                    MsgBox("User Name can not be empty. Please enter valid User Name.", MsgBoxStyle.Critical, "User Name")
                Else
                    strUserName = frmInput.txtValue.Text
                    ' Re-entering the current name changes nothing.
                    If strUserName <> MCommon.gstrUserName Then

                        MCommon.gstrUserName = frmInput.txtValue.Text
                        lblCurrentUser.Text = "Current user:  " & MCommon.gstrUserName
                        MSettings.ghtSettings.Item("User Name") = MCommon.gstrUserName
                    End If
                End If
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' explicitly.
            frmInput.Close()
            frmInput.Dispose()


        Catch ex As Exception
            ' Reports the failing method through the exception's TargetSite, giving the declaring
            ' type and the method name in the message.
            Dim strMessage As String = "Project Name: CLOOZ." & vbCrLf & _
            "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
            "Description: " & ex.Message
            MsgBox(strMessage, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the grid layout and closes. Because mblnCancel is still False, Closing also saves all
    ''' the options currently shown.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        MCommon.ResetGridLayout()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts the folder browser at the current root text. A chosen folder gets a trailing
    ''' backslash unless it already has one, such as a drive root like "C:\", which is kept as is.
    ''' </summary>
    Private Sub btnFindRoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindRoot.Click
        Try

            FolderBrowserDialog1.SelectedPath = txtRootDir.Text
            FolderBrowserDialog1.Description = "Select root directory for attached files"
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

                txtRootDir.Text = FolderBrowserDialog1.SelectedPath
                If Not txtRootDir.Text.EndsWith("\") Then txtRootDir.Text = txtRootDir.Text & "\"

            End If

        Catch ex As Exception
            Dim strMessage As String = "Project Name: CLOOZ." & vbCrLf & _
            "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
            "Description: " & ex.Message
            MsgBox(strMessage, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Works like btnFindRoot_Click but fills the default root box, which Closing stores in the
    ''' settings table instead of the system database.
    ''' </summary>
    Private Sub btnFindRoot1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindRoot1.Click
        Try


            FolderBrowserDialog1.SelectedPath = txtRootDirDef.Text
            FolderBrowserDialog1.Description = "Select default root directory for attached files"
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

                txtRootDirDef.Text = FolderBrowserDialog1.SelectedPath
                If Not txtRootDirDef.Text.EndsWith("\") Then txtRootDirDef.Text = txtRootDirDef.Text & "\"

            End If

        Catch ex As Exception
            Dim strMessage As String = "Project Name: CLOOZ." & vbCrLf & _
            "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
            "Description: " & ex.Message
            MsgBox(strMessage, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
End Class
