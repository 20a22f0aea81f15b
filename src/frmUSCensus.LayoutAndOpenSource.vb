' Switches the link grid between people and business links, opens source editors, and previews
' picture files. The radio handlers save the current grid layout first, then change menmGridMode,
' clear sort and column state, and rebuild the grid through LinkGrid. SaveLayout and LoadLayout
' use the same key for each mode, so each mode keeps its own layout in MSettings.ghtSettings.
' OpenSource either creates a new source or finds an existing source's type and opens that type's
' editor modally. In both cases it reloads cboSource afterwards and selects the source.
Imports Clooz.CBLDictionary
Imports Devart.Data.SQLite

Partial Public Class frmUSCensus
    Inherits System.Windows.Forms.Form
    Implements IEsourceHoster

    Private Sub radioPeople_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioPeople.CheckedChanged
        ' Events raised while the form is still loading are ignored, so setting defaults does not
        ' save a layout or rebuild the grid.
        If Not mbFormLoaded Then Exit Sub

        ' CheckedChanged fires on the button being cleared as well as the one being set, so only
        ' the newly checked button does the switch.
        If radioPeople.Checked Then
            ' SaveLayout must run before menmGridMode changes, because it picks its key from the
            ' current mode; in the other order the old grid's layout would be stored under the new
            ' mode's key.
            SaveLayout()

            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople

            ' This resets state tied to the previous mode's grid before LinkGrid runs for the new
            ' mode.
            mblnWasOpened = False

            clsSortKey = Nothing
            htCol = Nothing

            LinkGrid()
        End If
    End Sub

    Private Sub radioBusiness_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioBusiness.CheckedChanged
        If Not mbFormLoaded Then Exit Sub

        If radioBusiness.Checked Then
            SaveLayout()

            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness

            mblnWasOpened = False

            clsSortKey = Nothing
            htCol = Nothing

            LinkGrid()
        End If
    End Sub

    Private Sub frmUSCensus_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Only picture files are previewed when the form first appears; an empty path or any other
        ' file type shows nothing.
        If String.IsNullOrEmpty(mudtCensus.File) = False And mudtCensus.FileType = "Picture" Then
            DigitalFilesView.PictureShow(mudtCensus.File)
        End If
    End Sub

    Private Sub UpdateVitals()
        Dim objSyncExport As CSyncExport

        ' Builds an exporter for this document, then checks the linked people data set against the
        ' census record.
        objSyncExport = New CSyncExport(mintDocumentID, CSyncExport.SyncExportType.Document, menmUSCensusType,
            Nothing, False, True, 0)
        objSyncExport.CheckVitalUpdates(mdsLinkToPeople, mudtCensus)
        objSyncExport = Nothing
    End Sub

    Private Sub SaveLayout()
        Dim strReportName, strLayout As String

        MCommon.ClearLinkSettings()

        'First save our settings.
        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            ' Each mode has its own settings key, so the people and business grids keep separate
            ' column arrangements.
            strReportName = "LinkGrid US Censuses"
        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            strReportName = "LinkGrid US Censuses Business"
        End If

        strLayout = grdLink.GetLayout.LayoutString

        'Remove any previous setting.
        If MSettings.ghtSettings.ContainsKey(strReportName) Then
            ' The old entry has to be removed first, because the Add at the end throws if the key
            ' already exists.
            MSettings.ghtSettings.Remove(strReportName)
            MSettings.SettingsSave(MSettings.ghtSettings)
        End If

        'Encode to XML.
        strLayout = MCommon.EncodeXMLString(strLayout)

        ' The encoded layout is stored in memory under the mode's key, which is where LoadLayout
        ' reads it back.
        MSettings.ghtSettings.Add(strReportName, strLayout)
    End Sub

    Private Sub LoadLayout()
        Dim strReportName, strLayout As String
        Dim objLayout As Janus.Windows.GridEX.GridEXLayout

        ' The current layout is cleared first, so if no saved layout exists, the grid does not
        ' keep the previous mode's layout.
        grdLink.CurrentLayout = Nothing

        'First retrieve our settings.
        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            strReportName = "LinkGrid US Censuses"
        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            strReportName = "LinkGrid US Censuses Business"
        End If

        ' If the key is missing or the stored string is empty, the grid stays in the cleared state
        ' from above.
        If strReportName <> "" AndAlso MSettings.ghtSettings.ContainsKey(strReportName) Then
            strLayout = CStr(MSettings.ghtSettings.Item(strReportName))

            If strLayout <> "" Then
                ' This reverses the EncodeXMLString step in SaveLayout.
                strLayout = MCommon.DecodeXMLString(strLayout)

                objLayout = New Janus.Windows.GridEX.GridEXLayout
                objLayout.LayoutString = strLayout
                ' The old layouts are cleared first, so the grid holds just one layout: the
                ' restored one.
                grdLink.Layouts.Clear()
                grdLink.Layouts.Add(objLayout)
                grdLink.CurrentLayout = objLayout
            End If
        End If

        'Always want this option.
        grdLink.CellToolTip = Janus.Windows.GridEX.CellToolTip.AllCells
        ' These options are set after any restored layout, so they override whatever that layout
        ' contained.
        grdLink.GroupByBoxVisible = False
        grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
    End Sub

    Public Sub OpenSource(ByVal iID As Object) Implements IEsourceHoster.OpenSource
        Try
            Dim intID As Integer
            Dim ofrmEHost As frmSources
            Dim alParams As ArrayList
            Dim blnIsClosedOK As Boolean
            Dim prmTemp As OleDb.OleDbParameter
            Dim dsTemp As DataSet
            Dim lngSourceID, lngType As Long

            ' iID is converted implicitly; a value that cannot become an Integer throws and is
            ' reported by the Catch below.
            intID = iID

            ' An ID of -1 means a new source is created instead of an existing one being edited.
            If intID = -1 Then
                'New.
                ofrmEHost = New frmSources
                ' Afterwards, the combo is refreshed only if intID is above -1.
                ofrmEHost.ShowModal(intID)

                'Refresh the dictionary and select the new item.
                If intID > -1 Then
                    ' The source dictionary is reloaded so the combo includes the new entry before
                    ' it is selected.
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    MCommon.ComboInit(cboSource, mdsSource, "SourceID", SOURCE_COL_SOURCE)

                    cboSource.SelectedValue = intID
                End If
            Else
                'Existing.
                blnIsClosedOK = False
                lngSourceID = intID

                ' The shared command's parameters are cleared so that leftovers from earlier calls
                ' are not sent with this query.
                gclsDAClooz.mcomCommand.Parameters.Clear()

                alParams = New ArrayList

                prmTemp = New OleDb.OleDbParameter("SourceID", intID)
                alParams.Add(prmTemp)

                dsTemp = CType(gclsDAClooz.SPExecute("qrySourceGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, alParams), DataSet)

                ' Row 0 is read directly; if the query returns no rows this throws, and the Catch
                ' reports it.
                lngType = CLng(dsTemp.Tables(0).Rows(0)("DocumentTypeID"))

                ' A type of 0 is treated as a document source (97), as in the other source lookups.
                If lngType = 0 Then
                    lngType = CType(CBLDoc.DocTypeEnum.dtSourcesDocument, Long)
                End If

                ' Each known type opens its editor in update mode, with the ID passed as a string.
                ' A type not listed opens nothing and leaves blnIsClosedOK False, so the combo is
                ' not refreshed.
                Select Case lngType
                    Case CType(CBLDoc.DocTypeEnum.dtSourcesBook, Long)
                        Dim Source_Book As New frmSourceBook()
                        Source_Book.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngType, CBLDoc.DocTypeEnum), CType(lngSourceID, String), 0, True)
                        blnIsClosedOK = Source_Book.IsClosedOK

                    Case CType(CBLDoc.DocTypeEnum.dtSourcesCertificate, Long)
                        Dim Source_Certificate As New frmSourceCertificate()
                        Source_Certificate.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngType, CBLDoc.DocTypeEnum), CType(lngSourceID, String), 0, True)
                        blnIsClosedOK = Source_Certificate.IsClosedOK

                    Case CType(CBLDoc.DocTypeEnum.dtSourcesRegister, Long)
                        ' Register, document and image sources share the register form; the
                        ' type passed in tells it which kind to edit.
                        Dim Source_Church As New frmSourceRegister()
                        Source_Church.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngType, CBLDoc.DocTypeEnum), CType(lngSourceID, String), 0, True)
                        blnIsClosedOK = Source_Church.IsClosedOK

                    Case CType(CBLDoc.DocTypeEnum.dtSourcesDocument, Long)
                        Dim Source_VitalRecord As New frmSourceRegister()
                        Source_VitalRecord.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngType, CBLDoc.DocTypeEnum), CType(lngSourceID, String), 0, True)
                        blnIsClosedOK = Source_VitalRecord.IsClosedOK

                    Case CType(CBLDoc.DocTypeEnum.dtSourcesImage, Long)
                        Dim Source_Cemetery As New frmSourceRegister()
                        Source_Cemetery.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngType, CBLDoc.DocTypeEnum), CType(lngSourceID, String), 0, True)
                        blnIsClosedOK = Source_Cemetery.IsClosedOK

                    Case CType(CBLDoc.DocTypeEnum.dtSourcesJournal, Long)
                        Dim Source_Journal As New frmSourceJournal()
                        Source_Journal.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngType, CBLDoc.DocTypeEnum), CType(lngSourceID, String), 0, True)
                        blnIsClosedOK = Source_Journal.IsClosedOK

                    Case CType(CBLDoc.DocTypeEnum.dtSourcesNewspaper, Long)
                        Dim Source_Newspaper As New frmSourceNewspaper()
                        Source_Newspaper.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngType, CBLDoc.DocTypeEnum), CType(lngSourceID, String), 0, True)
                        blnIsClosedOK = Source_Newspaper.IsClosedOK

                    Case CType(CBLDoc.DocTypeEnum.dtSourcesWebsite, Long)
                        Dim Source_Web As New frmSourceWeb()
                        Source_Web.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngType, CBLDoc.DocTypeEnum), CType(lngSourceID, String), 0, True)
                        blnIsClosedOK = Source_Web.IsClosedOK
                End Select

                ' The combo is reloaded and the source reselected only when the editor reports
                ' that it closed OK, so edits to the source's text show up in the list.
                If blnIsClosedOK = True And lngSourceID > -1 Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    MCommon.ComboInit(cboSource, mdsSource, "SourceID", SOURCE_COL_SOURCE)

                    cboSource.SelectedValue = intID
                End If
            End If
        Catch ex As Exception
            ' Failures at any step, including the lookup and the editors, are shown in a dialog
            ' and are not passed back to the caller.
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " _
                & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name _
                & ControlChars.NewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub uitabFileDesc_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabFileDesc.SelectedTabChanged
        ' The description box gets focus only when the description tab is the one selected.
        If uitabDesc.Selected Then
            txtDescription.Focus()
        End If
    End Sub
End Class
