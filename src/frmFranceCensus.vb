' Edits one French census document and the people linked to it. ShowModal stores the document ID,
' census type and action mode, builds the controls, binds the people grid and opens the dialog; in
' add mode the document row is inserted before the dialog opens. Saving always goes through
' FormDataGet, which copies the controls into the shared mudtCensus record, and then DataManage,
' which writes an add or update only while mblnValueChange is set. Form_Closing decides from the
' action mode and that flag whether to save, delete the inserted row or keep the form open. The
' link, new-person, edit and unlink actions change link rows through CBLCensus and then reload the
' grid with LinkGrid, whose column layout SaveLayout and LoadLayout share through ghtSettings.
Imports System.Data.OleDb

''' <summary>
''' Form for one French census document (every year from 1831 to 1901). In add mode the record is
''' written when the form opens and deleted again if the user discards it. The people linked to it
''' are edited in frm1831FranceDetail, frm1851FranceDetail, frm1872FranceDetail or
''' frm1886FranceDetail, which read the census type back through DocumentTypeID.
''' </summary>
Public Class frmFranceCensus
    Implements IEsourceHoster

    ''' <summary>
    ''' Holds the DocumentID argument of ShowModal until add mode replaces it with the newly
    ''' allocated ID in DataManage; LinkGrid, FormDataGet and UpdateVitals all read it.
    ''' </summary>
    Private mintDocumentID As Integer
    ''' <summary>
    ''' Form_Closing branches on this mode, so btnExit and btnReport switch it to atUpdate once the
    ''' inserted record has been saved and must no longer be deleted on close.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    ''' <summary>
    ''' Working copy of the record: FormDataGet overwrites its fields from the controls, and the
    ''' delete, link and report calls read its ID.
    ''' </summary>
    Private mudtCensus As CBLDoc.Document
    ''' <summary>
    ''' Unsaved-changes flag. DataManage skips add and update writes while it is False, and
    ''' Form_Closing ORs in the files view's own flag before deciding whether to prompt.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mclsCensus As New CBLCensus
    ''' <summary>
    ''' Refreshed by every LinkGrid call and passed to UpdateVitals, so it reflects the links as of
    ''' the last grid reload.
    ''' </summary>
    Private mdsLinkToPeople As New DataSet
    Private menmGridMode As CBLLink.LinkTypeEnum = CBLLink.LinkTypeEnum.ltDocumentToPeople
    ''' <summary>
    ''' Chooses the detail form in DetailShow, the year in CensusYear and the census tables used by
    ''' every link and unlink call.
    ''' </summary>
    Private menmFRCensusType As CBLDoc.DocTypeEnum
    ''' <summary>
    ''' Becomes True after the first detail form of this session closes; until then no earlier row
    ''' can be offered as a source of values.
    ''' </summary>
    Private mblnWasOpened As Boolean
    ''' <summary>
    ''' ID of the detail row opened last; -1 means none, and it is passed to the next detail form as
    ''' PrevDetailID only when FillDetails returns True.
    ''' </summary>
    Private mintPrevDetailId As Integer = -1

    ''' <summary>
    ''' Dictionary lists for the place and source combos, reloaded by ControlsInit on every
    ''' ShowModal and, for sources, by OpenSource.
    ''' </summary>
    Private mclsDict As New CBLDictionary
    Public mdsCity, mdsDistrict, mdsCounty, mdsCountry, mdsSource As New DataSet

    ''' <summary>
    ''' The census type this form was opened for; the detail forms choose their year from it.
    ''' </summary>
    Public ReadOnly Property DocumentTypeID() As CBLDoc.DocTypeEnum
        Get
            Return menmFRCensusType
        End Get
    End Property

    ''' <summary>
    ''' The DocumentID argument is used directly only in update mode; in add mode the ID comes from
    ''' DataManage. Delete mode returns before the dialog is shown, so nothing is loaded or
    ''' displayed.
    ''' </summary>
    Public Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, Optional ByVal FRCensus As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, Optional ByVal DocumentID As Integer = -1, Optional ByVal Year As String = "")
        mintDocumentID = DocumentID
        menmFRCensusType = FRCensus
        menmActionType = ActionType
        ' Registered here and removed in Form_Closing, only when the close is not cancelled.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                ControlsInit()
                ' New records are placed in France when the country list has it.
                For Each rowCountry As DataRow In mdsCountry.Tables(0).Rows
                    If CStr(rowCountry("Country")) = "France" Then cboCountry.SelectedValue = rowCountry("CountryID") : Exit For
                Next
                mudtCensus = FormDataGet()
                ' DataManage inserts only while the flag is set. The record is written now so that
                ' files and linked people have a document ID to attach to.
                mblnValueChange = True
                DataManage(frmMain.enmActionTypes.atAdd, mudtCensus)
                ' Runs after the insert so that the files view is keyed to the new document ID.
                Me.DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, picImage, mudtCensus.File)
                ' TemplateHandle runs before LinkGrid so that people linked from the template
                ' already appear in the first grid load.
                TemplateHandle()
                LinkGrid()

            Case frmMain.enmActionTypes.atUpdate
                Dim clsDoc As New CBLDoc
                mudtCensus = clsDoc.DocumentGet(CBLDoc.DocTypeEnum.dtDirectory, DocumentID)
                ' Only a picture path is kept, so the files view and the Shown handler never get
                ' another file type.
                If mudtCensus.FileType <> "Picture" Then
                    mudtCensus.File = ""
                    mudtCensus.FileType = ""
                End If
                ' ControlsInit must precede FormDataFill, because the combos need their data
                ' sources bound before SelectedValue can pick the stored IDs.
                ControlsInit()
                LinkGrid()
                FormDataFill(mudtCensus)
                Me.DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, picImage, mudtCensus.File)
                mblnValueChange = False

            Case frmMain.enmActionTypes.atDelete
                Exit Sub
        End Select

        ' Besides storing the mode, the setter enables the controls and clears the updated label
        ' for any mode other than update.
        CurrentActionType = ActionType
        ' Without a research-log template a new record starts unchanged, so closing it without
        ' edits deletes it with no prompt.
        If MResearchLogTemplate.gblnUseTemplate Then mblnValueChange = True Else mblnValueChange = False
        ' ShowDialog blocks until the form has closed, so Form_Closing has already run when
        ' ShowModal returns.
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebinds the people grid from the database; it runs after every link, unlink, new person and
    ''' detail edit, so the grid never shows rows that were not read back.
    ''' </summary>
    Private Sub LinkGrid()
        LoadLayout()
        ' Link rows are read by census type and mintDocumentID, so in add mode this must run after
        ' DataManage has allocated the ID.
        mdsLinkToPeople = mclsCensus.CensusLinkDataGet(menmFRCensusType, mintDocumentID, "People")

        ' When no table comes back, the grid keeps its previous binding.
        If mdsLinkToPeople.Tables.Count > 0 Then
            With Me.grdLink
                .SetDataBinding(mdsLinkToPeople, mdsLinkToPeople.Tables(0).TableName)
                ' Columns are set up only when LoadLayout found no saved layout.
                If .CurrentLayout Is Nothing Then
                    .RetrieveStructure()
                    MCommon.GridColumnsVisibilitySet(Me.grdLink, _
                                "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                    MCommon.GridColumnsHeaderSubstitute(Me.grdLink, _
                                "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", _
                                "ID,Alt. ID,Page,Line,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                    ' The Details column holds 0 or 1; grdLink_DoubleClick reads it as a Boolean
                    ' to tell whether a row already has details.
                    .RootTable.Columns("Details").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1
                    MCommon.SetPeopleGridColumnWidth(Me.grdLink, True, 2, "Line")
                    ' Rows are ordered by page, then line, then name, matching the order of
                    ' entries in a census list.
                    MCommon.SortGridByColumn(Me.grdLink, "Page,Line,Surname,Given Name", Janus.Windows.GridEX.SortOrder.Ascending)
                End If
                ' Binding selects the first row; the selection is dropped so that unlink and edit
                ' act only on a row the user picked.
                If .SelectedItems.Count Then .SelectedItems.Remove(.SelectedItems(0))
            End With
        End If
    End Sub

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ClearLinkSettings()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save and close. The order matters: the Personal File # warnings may stop the save, the grid
    ''' layout is stored, then the mode is switched before writing.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            If menmActionType = frmMain.enmActionTypes.atDelete Then Exit Sub
            If Not PFNWarningsAccepted() Then Exit Sub
            SaveLayout()
            ' In add mode ShowModal has already inserted the record, so this save is an update and
            ' Form_Closing no longer deletes it.
            menmActionType = frmMain.enmActionTypes.atUpdate
            ' FormDataGet is evaluated before DataManage checks the flag, so a changed preferred
            ' image alone is enough to make this update write.
            DataManage(menmActionType, FormDataGet)
            ' Uses mdsLinkToPeople as loaded by the last LinkGrid call.
            UpdateVitals()
            ' Both flags are cleared because Form_Closing ORs them together; if either stayed
            ' True, the close would prompt to save again.
            mblnValueChange = False
            Me.DigitalFilesView.ValueChange = False
            Me.Close()
        Catch objOleDB As OleDbException
            ' OleDbException is caught before the general Exception because it is the more
            ' specific type; TargetSite names the method that threw.
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & objOleDB.TargetSite.ReflectedType.Name & "." & objOleDB.TargetSite.Name & vbNewLine & _
                    "Description: " & objOleDB.Message, MsgBoxStyle.Critical, "Error")
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' The missing and duplicate Personal File # warnings, as the user settings ask for them. False
    ''' when the user answers No, so the record is not saved.
    ''' </summary>
    Private Function PFNWarningsAccepted() As Boolean
        ' The empty check uses the untrimmed text, so an entry of only spaces counts as filled and
        ' gets no missing-number warning.
        If CBool(ghtSettings("Warn for missing PFN")) AndAlso txtPersonalFileID.Text = "" Then
            If MessageBox.Show("Warning:  You have not entered a Personal File #." & vbNewLine & _
                    "Do you want to save the record without any value?", _
                    "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then Return False
        End If
        If CBool(ghtSettings("Warn for dupl PFN")) Then
            Dim objDoc As New CBLDoc
            ' The count is computed from the trimmed entry and the PFN last stored in mudtCensus;
            ' any count above zero brings up the duplicate prompt.
            If objDoc.GetPFNCount(txtPersonalFileID.Text.Trim, mudtCensus.PersonalFileID) > 0 Then
                If MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & vbNewLine & _
                        "Do you want to save the record with the duplicate value?", _
                        "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then Return False
            End If
        End If
        ' True also when both warnings are turned off in the settings.
        Return True
    End Function

    ''' <summary>
    ''' Add and update write only while mblnValueChange is True; delete always writes. A new ID is
    ''' the highest document ID plus one, written back through ByRef.
    ''' </summary>
    Private Sub DataManage(ByVal ActionType As frmMain.enmActionTypes, ByRef Directory As CBLDoc.Document)
        Dim objDoc As New CBLDoc
        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    ' Example: if the highest document ID is 41, the new record gets 42, which is
                    ' stored in mintDocumentID, the record and gintLastAddedRecordId.
                    mintDocumentID = objDoc.MaxDocIDGet + 1
                    Directory.ID = mintDocumentID
                    objDoc.DocumentManage(frmMain.enmActionTypes.atAdd, Directory)
                    MCommon.gintLastAddedRecordId = mintDocumentID
                End If
            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then objDoc.DocumentManage(frmMain.enmActionTypes.atUpdate, Directory)
            Case frmMain.enmActionTypes.atDelete
                ' Delete ignores mblnValueChange, so Form_Closing can remove an unchanged new
                ' record as well.
                objDoc.DocumentManage(frmMain.enmActionTypes.atDelete, Directory)
        End Select
    End Sub

    ''' <summary>
    ''' Clears the form, binds the place and source lists and appends the census year to the
    ''' caption, so it runs once per ShowModal.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        ' The place combos and the file number are all limited to 100 characters of input.
        Me.txtPersonalFileID.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboDistrict.TextBox.MaxLength = 100
        cboCounty.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100

        ' Lists are read fresh each time, so entries added elsewhere since the last opening
        ' appear.
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsDistrict = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmDistrict)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)

        MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")
        MCommon.ComboInit(cboDistrict, mdsDistrict, "DistrictID", "District")
        MCommon.ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        MCommon.ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        MCommon.ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)

        Me.radioBusiness.Enabled = False
        ' Appends to the caption rather than replacing it, which is why this must run only once
        ' per opening.
        Me.Text &= " - " & CensusYear()
    End Sub

    ''' <summary>
    ''' The year is part of the type name, e.g. dtFR1872Census gives "1872".
    ''' </summary>
    Private Function CensusYear() As String
        ' Any type whose name does not start with "dtFR", such as dtNothing, yields an empty year,
        ' and the caption then ends with " - ".
        If menmFRCensusType.ToString.StartsWith("dtFR") Then Return menmFRCensusType.ToString.Substring(4, 4)
        Return ""
    End Function

    ''' <summary>
    ''' Writes the control values into mudtCensus and returns it; it may also set mblnValueChange,
    ''' so it must be called before DataManage checks that flag.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Document
        mudtCensus.ID = mintDocumentID
        mudtCensus.PersonalFileID = Me.txtPersonalFileID.Text
        mudtCensus.Description = Me.txtDescription.Text
        ' An empty combo stores 0, and FormDataFill turns 0 back into no selection.
        mudtCensus.CityID = IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue)
        mudtCensus.DistrictID = IIf(cboDistrict.Text.Length = 0, 0, cboDistrict.SelectedValue)
        mudtCensus.CountyID = IIf(cboCounty.Text.Length = 0, 0, cboCounty.SelectedValue)
        mudtCensus.CountryID = IIf(cboCountry.Text.Length = 0, 0, cboCountry.SelectedValue)
        mudtCensus.TitleID = IIf(cboSource.Text.Length = 0, 0, cboSource.SelectedValue)
        ' The stored year is always derived from the census type, never typed in by the user.
        mudtCensus.Year = CensusYear()
        mudtCensus.DocumentTypeID = menmFRCensusType
        ' A changed preferred image marks the form as changed just before DataManage checks it.
        If mudtCensus.File <> Me.DigitalFilesView.PreferredImage Then mblnValueChange = True
        mudtCensus.File = Me.DigitalFilesView.PreferredImage
        ' When no preferred image is set, the earlier FileType value is left unchanged.
        If Not String.IsNullOrEmpty(mudtCensus.File) Then mudtCensus.FileType = "Picture"
        Try
            ' Both conditions are evaluated; File.Exists returns False for an empty or missing
            ' path, so no thumbnail is built in that case.
            If mudtCensus.FileType = "Picture" And IO.File.Exists(mudtCensus.File) Then
                mudtCensus.Thumbnail = cDBImage.CreateThumbnailBytes(mudtCensus.File, 100)
            End If
        Catch ex As Exception
            ' A failed thumbnail only shows this message; the record is still returned and saved
            ' with its previous Thumbnail value.
            MsgBox("Image file '" & mudtCensus.File & "' is inaccessible or wrong format.")
        End Try
        ' Only the date part is stored, so several saves on one day leave the same update date.
        mudtCensus.UpdateDate = Now.Date
        mudtCensus.UpdatedBy = gstrUserName
        Return mudtCensus
    End Function

    ''' <summary>
    ''' Copies a loaded record into the controls; a stored 0 becomes Nothing, which clears the combo
    ''' selection.
    ''' </summary>
    Private Sub FormDataFill(ByVal Directory As CBLDoc.Document)
        Me.txtPersonalFileID.Text = Directory.PersonalFileID
        Me.txtDescription.Text = Directory.Description
        cboCity.SelectedValue = IIf(Directory.CityID = 0, Nothing, Directory.CityID)
        cboDistrict.SelectedValue = IIf(Directory.DistrictID = 0, Nothing, Directory.DistrictID)
        cboCounty.SelectedValue = IIf(Directory.CountyID = 0, Nothing, Directory.CountyID)
        cboCountry.SelectedValue = IIf(Directory.CountryID = 0, Nothing, Directory.CountryID)
        cboSource.SelectedValue = IIf(Directory.TitleID = 0, Nothing, Directory.TitleID)
        ' The label is set only when the record names an updater; the CurrentActionType setter
        ' later clears it for any mode other than update.
        If Directory.UpdatedBy.Length > 0 Then _
            Me.lblUpdated.Text = "Last Updated By: " & Directory.UpdatedBy & " " & Directory.UpdateDate
    End Sub

    ''' <summary>
    ''' Like the shared FormDataClear, but it also removes the displayed picture; the delete button
    ''' uses it after the record is gone.
    ''' </summary>
    Public Sub FormDataClear()
        MCommon.FormDataClear(Me)
        Me.picImage.Image = Nothing
    End Sub

    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            Return menmActionType
        End Get
        Set(ByVal Value As frmMain.enmActionTypes)
            menmActionType = Value
            ' Delete mode disables every top-level control, then re-enables Cancel.
            For Each ctrlWalk As Control In Me.Controls
                ' Only top-level controls are toggled; controls inside a disabled container stop
                ' accepting input along with their container.
                ctrlWalk.Enabled = (Value <> frmMain.enmActionTypes.atDelete)
            Next
            If Value = frmMain.enmActionTypes.atDelete Then Me.btnCancel.Enabled = True
            If Value <> frmMain.enmActionTypes.atUpdate Then Me.lblUpdated.Text = ""
        End Set
    End Property

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' After Yes, the files list is emptied before the document row is deleted; on No
            ' nothing changes.
            If MsgBox("You are about to delete this census record and all linked records. Continue?", MsgBoxStyle.YesNo, "Delete?") = MsgBoxResult.Yes Then
                Me.DigitalFilesView.ClearList()
                DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                mblnValueChange = False
                Me.FormDataClear()
                ' Set after the flag is cleared, so Form_Closing neither prompts nor deletes again.
                Me.CurrentActionType = frmMain.enmActionTypes.atDelete
                Me.Close()
            End If
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Handles both the link button and its menu item. The picker returns person IDs as one
    ''' comma-separated string; each one is linked to this document and the grid is reloaded.
    ''' </summary>
    Private Sub btnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink.Click, ToolStripMenuItemLink.Click
        Try
            Dim frmLink As New frmLink
            Dim clsCommon As New CBLCommon
            Dim strPeople() As String = Nothing
            frmLink.ShowModal(clsCommon.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing), "", "", "People")
            If frmLink.LinkIDs.Length > 0 Then
                ' Example: LinkIDs "12,15" links persons 12 and 15, and after the reload the row
                ' whose PersonID is 12 is selected.
                strPeople = frmLink.LinkIDs.Split(CChar(","))
                For Each strID As String In strPeople
                    ' CInt throws on a non-numeric ID; the Catch below reports it, and IDs linked
                    ' before it stay linked.
                    mclsCensus.CensusLink(menmFRCensusType, mudtCensus.ID, CInt(strID), "People")
                Next
            End If
            LinkGrid()
            If strPeople IsNot Nothing Then
                For Each rowToSelect As Janus.Windows.GridEX.GridEXRow In grdLink.GetRows
                    ' The cell value is compared with the ID text, so the first ID picked decides
                    ' which row gets selected.
                    If rowToSelect.Cells("PersonID").Value = strPeople(0) Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(rowToSelect.Position)
                        grdLink.Row = rowToSelect.Position
                        Exit For
                    End If
                Next
                ' Gives the grid focus so the selected row can be used at once with the keyboard
                ' or menu.
                grdLink.Select()
            End If
            frmLink.Dispose()
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Unlinks using the row's ID column (the census detail row), not PersonID.
    ''' </summary>
    Private Sub btnUnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUnlink.Click
        Try
            If grdLink.SelectedItems.Count = 0 Then Exit Sub
            Dim intCensusDetailID As Integer = CType(grdLink.GetRow.Cells("ID").Value, Integer)
            ' A removed ID must not be passed to the next detail form.
            If mintPrevDetailId = intCensusDetailID Then mintPrevDetailId = -1
            mclsCensus.CensusUnLink(menmFRCensusType, intCensusDetailID)
            LinkGrid()
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail form of this census year for one linked row. The French years share four
    ''' detail forms; a type outside them opens nothing and returns Nothing.
    ''' </summary>
    Private Function DetailShow(ByVal DetailID As Integer, ByVal PrevDetailID As Integer, ByVal Caption As String, ByVal RequireName As Boolean) As Object
        ' The detail form is held as Object, so Text, RequireName, ShowModal and DetailData are
        ' resolved late, at run time. Example: dtFR1876Census falls in the third group and opens
        ' frm1872FranceDetail.
        Dim frmDetail As Object
        Select Case menmFRCensusType
            Case CBLDoc.DocTypeEnum.dtFR1831Census, CBLDoc.DocTypeEnum.dtFR1836Census, CBLDoc.DocTypeEnum.dtFR1841Census, CBLDoc.DocTypeEnum.dtFR1846Census, _
                 CBLDoc.DocTypeEnum.dtFR1856Census, CBLDoc.DocTypeEnum.dtFR1861Census, CBLDoc.DocTypeEnum.dtFR1866Census
                frmDetail = New frm1831FranceDetail
            Case CBLDoc.DocTypeEnum.dtFR1851Census
                frmDetail = New frm1851FranceDetail
            Case CBLDoc.DocTypeEnum.dtFR1872Census, CBLDoc.DocTypeEnum.dtFR1876Census
                frmDetail = New frm1872FranceDetail
            Case CBLDoc.DocTypeEnum.dtFR1881Census, CBLDoc.DocTypeEnum.dtFR1886Census, CBLDoc.DocTypeEnum.dtFR1891Census, _
                 CBLDoc.DocTypeEnum.dtFR1896Census, CBLDoc.DocTypeEnum.dtFR1901Census
                frmDetail = New frm1886FranceDetail
            Case Else
                Return Nothing
        End Select
        frmDetail.Text = Caption
        ' A name is required only while this dialog runs.
        frmDetail.RequireName = RequireName
        ' Passes this form as the owner; the form is returned after it has closed so that callers
        ' can read DialogResult and DetailData.
        frmDetail.ShowModal(Me, DetailID, PrevDetailID)
        frmDetail.RequireName = False
        Return frmDetail
    End Function

    ''' <summary>
    ''' Opens the detail form for the current row, from a double-click or the Edit menu item, and
    ''' then reloads the grid and returns to the same row position.
    ''' </summary>
    Private Sub grdLink_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLink.DoubleClick, ToolStripMenuItemEdit.Click
        Dim intPrevID As Integer = -1
        ' Both conditions are evaluated; GetRow is Nothing when no row is current.
        If grdLink.RowCount > 0 And Not grdLink.GetRow Is Nothing Then
            Dim intCurId As Integer = CType(grdLink.GetRow.Cells("ID").Value, Integer)
            Dim intRowPosition As Integer = grdLink.Row
            ' The caption of the detail form is the given name, a space and the surname.
            Dim strName As String = CStr(grdLink.GetRow.Cells("Given Name").Value & Space(1) & grdLink.GetRow.Cells("Surname").Value)
            ' A row without details gets the values of the row opened before it, when the user
            ' asks for that (FillDetails).
            If Not CType(grdLink.GetRow.Cells("Details").Value, Boolean) AndAlso intCurId <> mintPrevDetailId AndAlso mblnWasOpened Then
                ' intPrevID stays -1 unless all three conditions hold and FillDetails returns
                ' True.
                If FillDetails() Then intPrevID = mintPrevDetailId
            End If
            DetailShow(intCurId, intPrevID, strName, False)
            mblnWasOpened = True
            ' Remembered after the form closes, so the next row opened can offer this row's
            ' values.
            mintPrevDetailId = intCurId
            LinkGrid()
            ' The row position is reapplied after the reload, which rebinds the grid.
            grdLink.Row = intRowPosition
        End If
    End Sub

    ''' <summary>
    ''' Cases: update mode with changes prompts to save; add mode with changes asks whether to
    ''' discard; add mode without changes deletes the inserted row silently; delete mode does
    ''' nothing. After btnExit the mode is update and both flags are False, so nothing happens here.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Edits in the files view count as unsaved changes too.
            mblnValueChange = mblnValueChange Or Me.DigitalFilesView.ValueChange
            If menmActionType = frmMain.enmActionTypes.atUpdate Then
                If mblnValueChange Then
                    If MsgBox("You have got unsaved data in the form." & vbNewLine & "Would you like to save data?", _
                              MsgBoxStyle.YesNo, "Unsaved Data") = MsgBoxResult.Yes Then
                        If Not PFNWarningsAccepted() Then
                            ' Cancelling the close keeps the form open with the entered data so
                            ' the file number can be corrected.
                            e.Cancel = True
                            Exit Sub
                        End If
                        SaveLayout()
                        DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet)
                        UpdateVitals()
                    End If
                End If
            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange Then
                ' Yes removes the record inserted by ShowModal; No keeps the form open.
                If MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                    Me.DigitalFilesView.ClearList()
                    DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                Else
                    e.Cancel = True
                End If
            ElseIf menmActionType = frmMain.enmActionTypes.atAdd Then
                DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
            End If
            ' The combo handlers stay attached while a cancelled close leaves the form open.
            If e.Cancel = False Then MComboFly.AddHandlerToComboEditBox(Me, False)
        Catch objOleDB As OleDbException
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & objOleDB.TargetSite.ReflectedType.Name & "." & objOleDB.TargetSite.Name & vbNewLine & _
                    "Description: " & objOleDB.Message, MsgBoxStyle.Critical, "Error")
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' -1 asks OpenSource to create a new source instead of editing one.
    ''' </summary>
    Private Sub btnSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSource.Click
        OpenSource(-1)
    End Sub

    ''' <summary>
    ''' Template values and linked people go onto the document that ShowModal inserted just before.
    ''' </summary>
    Private Sub TemplateHandle()
        ' Applies the research-log template: files, file number, source and linked people are
        ' copied into the new record.
        If MResearchLogTemplate.gblnUseTemplate = True Then
            Me.DigitalFilesView.InsertCollection(MResearchLogTemplate.gcollectTemplateDigitalFiles)
            txtPersonalFileID.Text = MResearchLogTemplate.gstrTemplatePersonalFileID
            cboSource.SelectedValue = IIf(MResearchLogTemplate.gintTemplateSourceID = 0, Nothing, MResearchLogTemplate.gintTemplateSourceID)
            If MResearchLogTemplate.gaintTemplateLinkedPeople IsNot Nothing Then
                For Each intPerson As Integer In MResearchLogTemplate.gaintTemplateLinkedPeople
                    ' Links use mudtCensus.ID, which DataManage set just before, so this must not
                    ' run ahead of the insert.
                    mclsCensus.CensusLink(menmFRCensusType, mudtCensus.ID, intPerson, "People")
                Next
            End If
        End If
        ' ShowModal overwrites this flag afterwards according to the template setting.
        mblnValueChange = True
    End Sub

    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            ' Pending edits are written first, because the report reads the stored record.
            If mblnValueChange Then menmActionType = frmMain.enmActionTypes.atUpdate
            If mblnValueChange Then DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet)
            ' Cleared in every case, so closing right after the report brings up no save prompt
            ' unless a later edit sets the flag again.
            mblnValueChange = False
            Me.Cursor = Cursors.WaitCursor
            Dim frmReport As New frmReportView
            frmReport.ShowCensusReport(mudtCensus.ID, mudtCensus.DocumentTypeID, "", frmReportView.ReportTypeEnum.Person)
            ' The cursor is also restored in the Catch, so an error does not leave the wait cursor
            ' on.
            Me.Cursor = Cursors.Arrow
        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Creates an empty person with the next free ID, links it to this census and opens the
    ''' detail form with a name required. On Cancel the link and the person are removed again.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, ToolStripMenuItemNew.Click
        Try
            Dim objPerson As New CBLPeople()
            Dim intPrevID As Integer = -1
            Dim intDetailId As Integer
            Dim newPerson As CBLPeople.Person = Nothing
            ' Every text field is set to an empty string so that no field of the new person is
            ' left as Nothing when written.
            newPerson.Surname = ""
            newPerson.Given = ""
            newPerson.Prefix = ""
            newPerson.Suffix = ""
            newPerson.AltSurnames = ""
            newPerson.MarriedNames = ""
            newPerson.BirthYear = ""
            newPerson.MarriageYear = ""
            newPerson.DeathYear = ""
            newPerson.SortBirth = ""
            newPerson.SortDeath = ""
            newPerson.SortMarriage = ""
            newPerson.Remarks = ""
            ' Example: if the highest person ID is 300, the new person gets "301".
            newPerson.PersonID = CStr(objPerson.MaxIDGet + 1)
            newPerson.UpdateDate = Now.Date
            newPerson.UpdatedBy = gstrUserName
            objPerson.PersonAdd(newPerson)

            ' intDetailId starts at 0, is passed as the fifth argument, and is afterwards used as
            ' the ID of the new link row.
            mclsCensus.CensusLink(menmFRCensusType, mudtCensus.ID, newPerson.PersonID, "People", intDetailId)
            ' The same rule as in grdLink_DoubleClick decides whether the previous row's values
            ' are offered.
            If intDetailId <> mintPrevDetailId AndAlso mblnWasOpened AndAlso FillDetails() Then intPrevID = mintPrevDetailId

            Dim frmDetail As Object = DetailShow(intDetailId, intPrevID, "New Person (Census)", True)
            ' Nothing comes back when the census type has no detail form, which takes the same
            ' cleanup path as Cancel.
            If frmDetail IsNot Nothing AndAlso frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                newPerson.Surname = frmDetail.DetailData.Surname
                newPerson.Given = frmDetail.DetailData.GivenName
                ' Only the surname and given name are copied back from the detail form into the
                ' person record.
                objPerson.PersonUpdate(newPerson)
                mblnWasOpened = True
                mintPrevDetailId = intDetailId
            Else
                ' The link is removed before the person it refers to is deleted.
                mclsCensus.CensusUnLink(menmFRCensusType, intDetailId)
                objPerson.PersonDelete(newPerson.PersonID.ToString)
            End If

            LinkGrid()
            ' Selects the new row by its detail ID; after a cancel no row matches, so the
            ' selection is left as LinkGrid set it.
            For Each rowToSelect As Janus.Windows.GridEX.GridEXRow In grdLink.GetRows
                If rowToSelect.Cells("ID").Value = intDetailId Then
                    grdLink.SelectedItems.Clear()
                    grdLink.SelectedItems.Add(rowToSelect.Position)
                    grdLink.Row = rowToSelect.Position
                    Exit For
                End If
            Next
            grdLink.Select()
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Runs once the form is visible, so the picture is drawn on a control that has already been
    ''' laid out.
    ''' </summary>
    Private Sub frmFranceCensus_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Only picture files are displayed; ShowModal blanks other file types.
        If Not String.IsNullOrEmpty(mudtCensus.File) And mudtCensus.FileType = "Picture" Then
            Me.DigitalFilesView.PictureShow(mudtCensus.File)
        End If
    End Sub

    Private Sub UpdateVitals()
        ' Built from the document ID and census type; CheckVitalUpdates then receives the
        ' linked-people data and the record.
        Dim objSync As New CSyncExport(mintDocumentID, CSyncExport.SyncExportType.Document, menmFRCensusType, Nothing, False, True, 0)
        objSync.CheckVitalUpdates(mdsLinkToPeople, mudtCensus)
    End Sub

    ''' <summary>
    ''' Called on every save path, so the latest column layout is kept for the next opening of any
    ''' French census.
    ''' </summary>
    Private Sub SaveLayout()
        ClearLinkSettings()
        ' One key is shared by all French census years.
        Dim strLayoutName As String = "LinkGrid French Censuses"
        If ghtSettings.ContainsKey(strLayoutName) Then
            ' The existing entry must be removed before Add, which throws on a key already
            ' present; the settings are saved to storage only in this branch.
            ghtSettings.Remove(strLayoutName)
            MSettings.SettingsSave(ghtSettings)
        End If
        ' The layout string is XML-encoded before storing and decoded again in LoadLayout.
        ghtSettings.Add(strLayoutName, MCommon.EncodeXMLString(Me.grdLink.GetLayout.LayoutString))
    End Sub

    Private Sub LoadLayout()
        ' Cleared first so that LinkGrid builds the columns when no saved layout exists.
        Me.grdLink.CurrentLayout = Nothing
        Dim strLayoutName As String = "LinkGrid French Censuses"
        If ghtSettings.ContainsKey(strLayoutName) Then
            Dim strLayoutString As String = CStr(ghtSettings(strLayoutName))
            If strLayoutString <> "" Then
                Dim objLayout As New Janus.Windows.GridEX.GridEXLayout
                objLayout.LayoutString = MCommon.DecodeXMLString(strLayoutString)
                ' Any earlier layouts are removed, so the grid holds only the saved one.
                Me.grdLink.Layouts.Clear()
                Me.grdLink.Layouts.Add(objLayout)
                Me.grdLink.CurrentLayout = objLayout
            End If
        End If
        ' These options are applied on every load, whether or not a saved layout exists: no cell
        ' tooltips, no group-by box, read-only cells, selection still shown while the grid lacks
        ' focus, and Tab moving between controls.
        Me.grdLink.CellToolTip = Janus.Windows.GridEX.CellToolTip.None
        Me.grdLink.GroupByBoxVisible = False
        Me.grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
    End Sub

    ''' <summary>
    ''' -1 opens an empty source form; any other value is a SourceID to edit. The source list is
    ''' reloaded when the source form closes OK.
    ''' </summary>
    Public Sub OpenSource(ByVal iID As Object) Implements IEsourceHoster.OpenSource
        Try
            ' The ID comes in as Object to match the IEsourceHoster signature.
            Dim lngID As Integer = CType(iID, Integer)
            Dim blnClosedOK As Boolean = False
            If lngID = -1 Then
                Dim frmTemp As New frmSources
                frmTemp.ShowModal(lngID)
                ' frmSources receives lngID; success is judged by lngID no longer being -1
                ' afterwards, and that value is then selected in the combo.
                blnClosedOK = (lngID > -1)
            Else
                ' The shared command's parameters are cleared so that none left over from an
                ' earlier query are sent with this one.
                MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()
                Dim arlParams As New ArrayList
                arlParams.Add(New OleDbParameter("SourceID", lngID))
                Dim dsSource As DataSet = CType(MCommon.gclsDAClooz.SPExecute("qrySourceGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, arlParams), DataSet)
                ' Reads the first row of the result; an ID with no row throws, and the Catch
                ' reports it.
                Dim iType As Long = CLng(dsSource.Tables(0).Rows(0)("DocumentTypeID"))
                ' A type of 0 is handled as a document source.
                If iType = 0 Then iType = CBLDoc.DocTypeEnum.dtSourcesDocument
                ' A type not listed below leaves blnClosedOK False, so no form opens and the
                ' source list is not reloaded.
                Select Case iType
                    Case CBLDoc.DocTypeEnum.dtSourcesBook
                        Dim frmSource1 As New frmSourceBook()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, lngID, 0, True)
                        blnClosedOK = frmSource1.IsClosedOK
                    Case CBLDoc.DocTypeEnum.dtSourcesCertificate
                        Dim frmSource1 As New frmSourceCertificate()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, lngID, 0, True)
                        blnClosedOK = frmSource1.IsClosedOK
                    ' Document, image and register sources are all edited in the register form.
                    Case CBLDoc.DocTypeEnum.dtSourcesDocument, CBLDoc.DocTypeEnum.dtSourcesImage, CBLDoc.DocTypeEnum.dtSourcesRegister
                        Dim frmSource1 As New frmSourceRegister()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, lngID, 0, True)
                        blnClosedOK = frmSource1.IsClosedOK
                    Case CBLDoc.DocTypeEnum.dtSourcesJournal
                        Dim frmSource1 As New frmSourceJournal()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, lngID, 0, True)
                        blnClosedOK = frmSource1.IsClosedOK
                    Case CBLDoc.DocTypeEnum.dtSourcesNewspaper
                        Dim frmSource1 As New frmSourceNewspaper()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, lngID, 0, True)
                        blnClosedOK = frmSource1.IsClosedOK
                    Case CBLDoc.DocTypeEnum.dtSourcesWebsite
                        Dim frmSource1 As New frmSourceWeb()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, lngID, 0, True)
                        blnClosedOK = frmSource1.IsClosedOK
                End Select
            End If
            If blnClosedOK Then
                ' The list is reloaded so that a new or renamed source shows in the combo before
                ' it is selected.
                mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                MCommon.ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                cboSource.SelectedValue = lngID
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub uitabFileDesc_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabFileDesc.SelectedTabChanged
        ' Moves focus into the description box whenever its tab is the one selected.
        If Me.uitabDesc.Selected Then Me.txtDescription.Focus()
    End Sub

End Class
