' Edits one Canadian census document and the people or businesses linked to it, in a modal dialog
' opened through ShowModal. ShowModal either loads the stored record (update) or inserts a new one
' at once from the form's defaults (add). LinkGrid then loads the linked rows, and LoadLayout
' restores a saved grid layout. User actions pass through FormDataGet, which copies the controls
' into the shared mudtCensus record, and DataManage, which writes that record according to the
' action and the mblnValueChange flag. On close, the record is saved, discarded or deleted
' depending on menmActionType, so handlers that keep a new record switch it to atUpdate before
' closing. The census type in menmCANCensusType picks the title, default dates, stored year and
' the detail form opened for each linked row.
Imports Janus.Windows.GridEX
Imports System.ComponentModel
Imports System.IO

Public Class frmCanadaCensus
    Implements IEsourceHoster

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region "Public Function ShowModal"

    ''' <summary>
    ''' Prepares the form for the given action and blocks until the dialog closes. The action,
    ''' census type and document ID are stored in fields first, because ControlsInit, LinkGrid,
    ''' DataManage and TemplateHandle read those fields rather than taking parameters. CANCensus
    ''' must be one of the types ControlsInit handles, since add mode builds the year box from the
    ''' title suffix it sets. With atDelete nothing is loaded and the dialog is not shown.
    ''' </summary>
    Public Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, _
                         Optional ByVal CANCensus As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, _
                         Optional ByVal DocumentID As Integer = -1, _
                         Optional ByVal Year As String = "")
        Dim clsDoc As CBLDoc

        mintDocumentID = DocumentID
        menmCANCensusType = CANCensus
        menmActionType = ActionType

        ' Registers the combo edit-box handlers on this form. Form_Closing calls the same routine
        ' with False when a close goes ahead.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        Select Case ActionType
            ' Add mode: ControlsInit fills the defaults, FormDataGet collects them, DataManage
            ' inserts the record, and the remaining calls use its new ID.
            Case frmMain.enmActionTypes.atAdd
                ' Add mode starts on the people grid. LinkGrid can still move it to business on
                ' this first load if the template linked only businesses.
                menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople

                ControlsInit()

                ' FormDataGet reads the defaults ControlsInit put in the controls, such as the
                ' year, the suggested date and an empty personal file number. The flag is raised
                ' right after, because DataManage inserts in add mode only when mblnValueChange is
                ' True.
                mudtCensus = FormDataGet()
                mblnValueChange = True

                ' The record is inserted now, before the user edits anything, so LoadView, the
                ' template links in TemplateHandle and LinkGrid all have an ID. DataManage sets
                ' mintDocumentID and, through its ByRef parameter, mudtCensus.ID, so the next
                ' three calls must come after it.
                DataManage(frmMain.enmActionTypes.atAdd, mudtCensus)
                DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, picImage, mudtCensus.File)
                TemplateHandle()
                LinkGrid()

            ' Update mode reads the stored record before any control is filled. mblnValueChange
            ' ends up False, so closing without edits does not prompt.
            Case frmMain.enmActionTypes.atUpdate
                clsDoc = New CBLDoc
                mudtCensus = clsDoc.DocumentGet(CBLDoc.DocTypeEnum.dtDirectory, DocumentID)

                ' Only picture attachments are kept on the record. Any other file type is blanked,
                ' so the Shown handler, LoadView and FormDataGet see no file.
                If mudtCensus.FileType <> "Picture" Then
                    mudtCensus.File = ""
                    mudtCensus.FileType = ""
                End If

                menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
                ' ControlsInit clears the form and fills the combos before FormDataFill runs.
                ' Otherwise the record's combo values would have no items to select, or would be
                ' wiped by the clear.
                ControlsInit()

                ' LinkGrid runs while mbFormLoaded is still False. This enables its fallback to
                ' the business links and keeps the radio handlers from reacting when it checks
                ' radioBusiness.
                LinkGrid()
                DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, picImage, mudtCensus.File)
                FormDataFill(mudtCensus)

                mblnValueChange = False

            ' Delete mode returns before the dialog is shown or any field is set beyond the three
            ' stored above.
            Case frmMain.enmActionTypes.atDelete
                Exit Sub

        End Select

        ' The property setter applies the enabled state for the mode and, in add mode, blanks
        ' lblUpdated.
        Me.CurrentActionType = ActionType

        ' This overrides whatever the Select branches and TemplateHandle left in mblnValueChange.
        ' After this line, the flag reflects only gblnUseTemplate and the mode. With a template, an
        ' untouched new record still counts as changed and triggers the discard prompt on close.
        If gblnUseTemplate AndAlso ActionType = frmMain.enmActionTypes.atAdd Then
            mblnValueChange = True
        Else
            mblnValueChange = False
        End If
        ' From here on the radio handlers respond, and LinkGrid no longer falls back to the
        ' business links.
        mbFormLoaded = True

        ' ShowDialog returns only after Form_Closing allows the form to close.
        Me.ShowDialog()
    End Sub

#End Region

#Region "PictureShow"

    ''' <summary>
    ''' Shows an image file in picImage at the box's current height, resizing the box's width to
    ''' keep the picture's proportions. For an 800x600 image in a box 300 pixels high, imgR is
    ''' 600/300 = 2 and the width becomes 800/2 = 400. Any failure, such as an unreadable file, is
    ''' reported in a message box rather than raised.
    ''' </summary>
    Private Sub PictureShow(ByVal FilePath As String)
        Try
            Dim imgT As System.Drawing.Image = System.Drawing.Image.FromFile(FilePath)
            Dim imgR As Decimal = imgT.Height / picImage.Height
            ' StretchImage fills the resized box. Because the width was matched to the ratio, the
            ' picture keeps its shape.
            picImage.SizeMode = PictureBoxSizeMode.StretchImage
            picImage.Width = imgT.Width / imgR
            picImage.Image = imgT
        Catch ex As Exception
            ' TargetSite supplies the failing method and its class for the message text, followed
            ' by the file path that could not be shown.
            MsgBox("Project Name: CLOOZ." + vbNewLine + "Source: " + ex.TargetSite.ReflectedType.Name + "." + _
                    ex.TargetSite.Name + vbNewLine + "Description: Can't open image file " + FilePath, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

#Region "btnCancel_Click"

    ''' <summary>
    ''' Leaves without saving anything itself. The Close call raises Form_Closing, which decides
    ''' whether to offer a save (update mode) or to discard or silently delete the record inserted
    ''' on open (add mode).
    ''' </summary>
    Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            MCommon.ClearLinkSettings()

            'Close the form
            Me.Close()
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." + vbNewLine + "Source: " + ex.TargetSite.ReflectedType.Name + "." + _
                ex.TargetSite.Name + vbNewLine + "Description: " + ex.Message, _
                MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

#Region " btnExit_Click "

    ''' <summary>
    ''' Saves the record and closes the form. Nothing happens in delete mode. Each optional personal
    ''' file number warning can stop the save: answering No returns with the form still open and
    ''' nothing written.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim ReturnCode As System.Windows.Forms.DialogResult
        Dim clsDoc As CBLDoc
        Dim intDuplPFNCount As Integer
        Dim intDuplCheck As Integer

        Dim enmPrevActionType As frmMain.enmActionTypes = Me.menmActionType

        Try
            If Me.menmActionType <> frmMain.enmActionTypes.atDelete Then
                ' The warning switches come from ghtSettings and are read with CBool, so each
                ' entry must hold a value CBool accepts.
                If CBool(ghtSettings("Warn for missing PFN")) Then
                    If Me.txtPersonalFileID.Text = "" Then
                        ReturnCode = MessageBox.Show("Warning:  You have not entered a Personal File #." + vbCrLf + "Do you want to save the record without any value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

                        If ReturnCode = DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If

                ' The duplicate check is separate from the missing check, so both prompts can
                ' appear in turn for one save.
                If CBool(ghtSettings("Warn for dupl PFN")) Then
                    intDuplCheck = 0
                    If Me.menmActionType = frmMain.enmActionTypes.atUpdate Then
                        intDuplCheck = 1
                    End If

                    clsDoc = New CBLDoc
                    ' Counts uses of the trimmed number entered, and also passes the number
                    ' currently held on mudtCensus (from loading or the last FormDataGet). Any
                    ' count above zero raises the prompt.
                    intDuplPFNCount = clsDoc.GetPFNCount(Me.txtPersonalFileID.Text.Trim, Me.mudtCensus.PersonalFileID)

                    If intDuplPFNCount > 0 Then
                        ReturnCode = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." + vbCrLf + "Do you want to save the record with the duplicate value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                        If ReturnCode = DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If

                ' The grid layout is stored before saving, so the next form opened for this grid
                ' restores the current column arrangement.
                SaveLayout()

                ' Switching to atUpdate before Close is required. Form_Closing deletes an add-mode
                ' record that is not flagged as changed, so without this the record inserted in
                ' ShowModal would be removed as the form closes. It also makes DataManage update
                ' rather than insert a second copy.
                Me.menmActionType = frmMain.enmActionTypes.atUpdate
                ' FormDataGet runs while the argument is evaluated, before DataManage checks
                ' mblnValueChange. A changed preferred image alone is therefore enough for the
                ' update to happen.
                Me.DataManage(Me.menmActionType, Me.FormDataGet)

                ' Runs after the write, so the vitals check works from the record just stored.
                UpdateVitals()

                ' Both flags are cleared because Form_Closing ORs them together. Leaving either
                ' set would make it ask to save again.
                mblnValueChange = False
                Me.DigitalFilesView.ValueChange = False

                Me.Close()
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Project Name: CLOOZ." + vbNewLine + "Source: " + ex.TargetSite.ReflectedType.Name + "." + _
                    ex.TargetSite.Name + vbNewLine + "Description: " + ex.Message, _
                  MsgBoxStyle.Critical, "Error")
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." + vbNewLine + "Source: " + ex.TargetSite.ReflectedType.Name + "." + _
                    ex.TargetSite.Name + vbNewLine + "Description: " + ex.Message, _
                  MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

#Region "DataManage"

    ''' <summary>
    ''' Writes the record for the given action through CBLDoc. Add and update do nothing unless
    ''' mblnValueChange is True; delete runs without that check. Add takes one above the current
    ''' maximum ID (a maximum of 41 gives 42) and stores it in mintDocumentID and in Directory.
    ''' Directory is ByRef, so a field passed in, such as mudtCensus, receives the new ID too.
    ''' </summary>
    Private Sub DataManage(ByVal ActionType As frmMain.enmActionTypes, ByRef Directory As CBLDoc.Document)
        Dim clsDoc As CBLDoc
        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    clsDoc = New CBLDoc
                    ' The ID is assigned before DocumentManage, so the inserted row and the form
                    ' share it for LoadView, TemplateHandle and LinkGrid.
                    mintDocumentID = clsDoc.MaxDocIDGet() + 1
                    Directory.ID = mintDocumentID
                    clsDoc.DocumentManage(frmMain.enmActionTypes.atAdd, Directory)

                    'Set this variable so that the change can be stored in the log for citation purposes
                    gintLastAddedRecordId = mintDocumentID
                End If
            ' Update writes the values as passed. Callers build them with FormDataGet, which also
            ' stamps the date and user.
            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    clsDoc = New CBLDoc
                    clsDoc.DocumentManage(frmMain.enmActionTypes.atUpdate, Directory)
                End If
            ' Delete is unconditional. btnDelete_Click and Form_Closing rely on this to remove a
            ' record whether or not it was edited.
            Case frmMain.enmActionTypes.atDelete
                clsDoc = New CBLDoc
                clsDoc.DocumentManage(frmMain.enmActionTypes.atDelete, Directory)
        End Select
    End Sub

#End Region

#Region "LinkGrid"

    ''' <summary>
    ''' Reloads the links of mintDocumentID for the current menmGridMode into mdsLink and binds them
    ''' to grdLink. It is called after every link change and after each detail form, so the grid
    ''' follows the database. With a saved layout the data is only rebound; without one, the columns
    ''' are built, renamed, typed and sorted here.
    ''' </summary>
    Private Sub LinkGrid()
        Dim dsAlternate As DataSet
        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            mdsLink = mclsCensus.CensusLinkDataGet(menmCANCensusType, mintDocumentID, "People")

            'If this is the first time the form has loaded and there isn't any data to display, 
            'check to see if there is data in the opposite grid, and if so, use it
            'instead
            If Not mbFormLoaded Then
                If Not mdsLink Is Nothing AndAlso mdsLink.Tables.Count > 0 Then
                    If mdsLink.Tables(0).Rows.Count = 0 Then
                        'the dataset is empty so check the opposite grid
                        If Me.radioBusiness.Enabled = True Then
                            dsAlternate = mclsCensus.CensusLinkDataGet(menmCANCensusType, mintDocumentID, "Business")

                            If Not dsAlternate Is Nothing AndAlso dsAlternate.Tables.Count > 0 Then
                                If dsAlternate.Tables(0).Rows.Count > 0 Then
                                    'There is data here so show it
                                    Me.radioBusiness.Checked = True
                                    mdsLink = dsAlternate

                                    'Set this to business as it's needed by the save code
                                    menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            ' Business mode is reached after the fallback above or through the business radio.
            mdsLink = mclsCensus.CensusLinkDataGet(menmCANCensusType, mintDocumentID, "Business")
        End If


        ' LoadLayout runs after the mode is settled, so it picks the layout saved for this grid.
        ' It sets CurrentLayout to Nothing first, so the empty If branches below mean a saved
        ' layout was applied.
        Me.LoadLayout()
        With grdLink
            ' Both branches bind the first table of mdsLink, so CensusLinkDataGet must return at
            ' least one table.
            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                'People Grid
                .SetDataBinding(mdsLink, mdsLink.Tables(0).TableName)

                ' A saved layout already defines the columns, captions and sort order, so only the
                ' no-layout case builds them.
                If Not .CurrentLayout Is Nothing Then
                Else
                    .RetrieveStructure()

                    ' Only the listed columns are shown. The next call maps each to the header in
                    ' the same position of the second list; for example, Birth/Baptism Date
                    ' becomes Birth Date and LineNo becomes Line.
                    MCommon.GridColumnsVisibilitySet(Me.grdLink, "PersonID,Alternate ID,Page,LineNo,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                    MCommon.GridColumnsHeaderSubstitute(Me.grdLink, "PersonID,Alternate ID,Page,LineNo,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", "ID,Alt. ID,Page,Line,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")

                    ' Details holds 0 or 1. The check box maps those values, so rows with details
                    ' show ticked. grdLink_DoubleClick reads this column to decide whether to
                    ' offer FillDetails.
                    .RootTable.Columns("Details").ColumnType = ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1

                    MCommon.SetPeopleGridColumnWidth(Me.grdLink, True, 2, "LineNo")

                    ' Rows are ordered as on the census page: page, then line, then surname and
                    ' given name.
                    MCommon.SortGridByColumn(Me.grdLink, "Page,LineNo,Surname,Given Name", Janus.Windows.GridEX.SortOrder.Ascending)
                End If
            Else
                If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                    'Business Grid
                    .SetDataBinding(mdsLink, mdsLink.Tables(0).TableName)

                    If Not .CurrentLayout Is Nothing Then
                    Else
                        .RetrieveStructure()

                        ' The same column set-up as the people grid, using business columns and
                        ' headers.
                        MCommon.GridColumnsVisibilitySet(Me.grdLink, "BusinessID,Alternate ID,Page,LineNo,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", Nothing)
                        MCommon.GridColumnsHeaderSubstitute(Me.grdLink, "BusinessID,Alternate ID,Page,LineNo,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", "ID,Alt. ID,Page,Line,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details")

                        .RootTable.Columns("Details").ColumnType = ColumnType.CheckBox
                        .RootTable.Columns("Details").CheckBoxFalseValue = 0
                        .RootTable.Columns("Details").CheckBoxTrueValue = 1

                        MCommon.SetBusinessGridColumnWidth(Me.grdLink, True, 2, "LineNo")

                        ' Business rows are ordered by page, line, then name.
                        MCommon.SortGridByColumn(Me.grdLink, "Page,LineNo,Business/Organization Name", Janus.Windows.GridEX.SortOrder.Ascending)
                    End If
                End If
            End If
        End With

        ' After rebinding, the first selected item is removed. The unlink menu then does nothing
        ' until the user picks a row.
        If grdLink.SelectedItems.Count <> 0 Then
            grdLink.SelectedItems.Remove(grdLink.SelectedItems(0))
        End If
    End Sub

#End Region

#Region "ControlsInit"

    ''' <summary>
    ''' Resets the form and prepares it for the census type. It clears the controls, caps field
    ''' lengths, loads the location and source dictionaries into combos, sets the title suffix and
    ''' visible fields, and in add mode fills the census year and date defaults. ShowModal calls it
    ''' before any record data goes in, since its clear would wipe that data.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        ' The lengths bound what the user can type into each field of the record.
        Me.txtYear.MaxLength = 10
        Me.txtSD.MaxLength = 10
        Me.txtD.MaxLength = 10
        Me.cboMonth.TextBox.MaxLength = 100
        Me.txtDay.MaxLength = 10
        Me.cboTownship.TextBox.MaxLength = 100
        Me.cboCity.TextBox.MaxLength = 100
        Me.cboCounty.TextBox.MaxLength = 100
        Me.cboState.TextBox.MaxLength = 100
        Me.txtPersonalFileID.MaxLength = 100

        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)

        ' The source dataset is kept in a field because OpenSource reloads it and rebinds
        ' cboSource after a source is picked or edited.
        mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)

        ' Each combo shows the named text column and returns the ID column as SelectedValue.
        ' FormDataGet and FormDataFill exchange those IDs with the record.
        MCommon.ComboInit(Me.cboCounty, mdsCounty, "CountyID", "County")
        MCommon.ComboInit(Me.cboCity, mdsCity, "CityID", "City")
        MCommon.ComboInit(Me.cboTownship, mdsTownship, "TownshipID", "Township")
        MCommon.ComboInit(Me.cboState, mdsState, "StateID", "State")
        MCommon.ComboInit(Me.cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)

        ' The month combo is filled separately; its SelectedValue is what ControlsInit sets and
        ' FormDataGet stores as Month.
        MCommon.MonthComboFill(Me.cboMonth)

        ' mstrYear is appended to the title and, in add mode, supplies the year box. Every case
        ' here makes it start with " - " followed by four digits, for example " - 1871
        ' Agricultural".
        Select Case menmCANCensusType
            Case CBLDoc.DocTypeEnum.dtCAN1836Census
                mstrYear = " - " & 1836
            Case CBLDoc.DocTypeEnum.dtCAN1851Census
                mstrYear = " - " & 1851
            Case CBLDoc.DocTypeEnum.dtCAN1861Census
                mstrYear = " - " & 1861
            Case CBLDoc.DocTypeEnum.dtCAN1871Census
                mstrYear = " - " & 1871
            Case CBLDoc.DocTypeEnum.dtCAN1881Census
                mstrYear = " - " & 1881
            Case CBLDoc.DocTypeEnum.dtCAN1891Census
                mstrYear = " - " & 1891
            Case CBLDoc.DocTypeEnum.dtCAN1901Census
                mstrYear = " - " & 1901
            Case CBLDoc.DocTypeEnum.dtCAN1906Census
                mstrYear = " - " & 1906
            Case CBLDoc.DocTypeEnum.dtCAN1911Census
                mstrYear = " - " & 1911
            Case CBLDoc.DocTypeEnum.dtCAN1916Census
                mstrYear = " - " & 1916
            Case CBLDoc.DocTypeEnum.dtCAN1921CensusNL
                mstrYear = " - " & 1921
            Case CBLDoc.DocTypeEnum.dtCAN1921Census
                mstrYear = " - " & 1921
            Case CBLDoc.DocTypeEnum.dtCAN1935CensusNL
                mstrYear = " - " & 1935
            Case CBLDoc.DocTypeEnum.dtCAN1945CensusNL
                mstrYear = " - " & 1945
            Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus
                mstrYear = " - " & 1871 & " Agricultural"
                Me.btnNew.Enabled = False
            Case CBLDoc.DocTypeEnum.dtCAN1861AgCensus
                mstrYear = " - " & 1861 & " Agricultural"
            Case CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus
                mstrYear = " - " & 1871 & " Industrial"
            Case CBLDoc.DocTypeEnum.dtCAN1871MortCensus
                mstrYear = " - " & 1871 & " Mortality"
            Case CBLDoc.DocTypeEnum.dtCAN1871ManCensus
                mstrYear = " - " & 1871 & " Manufacturing"
                Me.btnNew.Enabled = False
            Case CBLDoc.DocTypeEnum.dtCAN1871BldgCensus
                mstrYear = " - " & "1871 Buildings, Lands, Churches, Schools"
                Me.btnNew.Enabled = False
            Case CBLDoc.DocTypeEnum.dtCAN1901BldgCensus
                mstrYear = " - " & "1901 Buildings, Lands, Churches, Schools"
                Me.btnNew.Enabled = False
        End Select
        ' The suffix is added to the existing title, so for the 1871 census the title ends with "
        ' - 1871".
        Me.Text = Me.Text & mstrYear

        ' The year box is read-only, because FormDataGet stores the year of the census type in any
        ' case.
        Me.txtYear.TextBox.Enabled = False

        ' The SD field is shown only for the listed types. For 1836, 1851, 1861, the 1861
        ' agricultural census and 1906, it keeps the visibility it already had.
        Select Case menmCANCensusType
            Case CBLDoc.DocTypeEnum.dtCAN1871Census, _
            CBLDoc.DocTypeEnum.dtCAN1881Census, _
            CBLDoc.DocTypeEnum.dtCAN1891Census, _
            CBLDoc.DocTypeEnum.dtCAN1901Census, _
            CBLDoc.DocTypeEnum.dtCAN1921CensusNL, _
            CBLDoc.DocTypeEnum.dtCAN1935CensusNL, _
            CBLDoc.DocTypeEnum.dtCAN1945CensusNL, _
            CBLDoc.DocTypeEnum.dtCAN1871AgCensus, _
            CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, _
            CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, _
            CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, _
            CBLDoc.DocTypeEnum.dtCAN1871MortCensus, _
            CBLDoc.DocTypeEnum.dtCAN1871ManCensus, CBLDoc.DocTypeEnum.dtCAN1911Census, _
            CBLDoc.DocTypeEnum.dtCAN1916Census, CBLDoc.DocTypeEnum.dtCAN1921Census
            Me.lblSD.Visible = True
            Me.txtSD.Visible = True

        End Select

        ' Only the industrial census can link businesses. For other types the radio stays
        ' disabled, which also blocks LinkGrid's fallback to business links.
        If menmCANCensusType = CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus Then
            Me.radioBusiness.Enabled = True
        Else
            Me.radioBusiness.Enabled = False
        End If


        ' Defaults apply only to a new record; in update mode FormDataFill supplies the values
        ' afterwards.
        If Me.menmActionType = frmMain.enmActionTypes.atAdd Then

            ' Takes the four characters after " - ": " - 1871 Industrial".Substring(3, 4) gives
            ' "1871". mstrYear must have been set by the Select above.
            Me.txtYear.Text = mstrYear.Substring(3, 4)

            ' Suggested enumeration dates per census. VB cases do not fall through, so empty cases
            ' such as 1891 leave day and month blank and keep the year from the title. The year
            ' typed here is for display only; FormDataGet replaces it with the year of the type.
            Select Case menmCANCensusType
                Case CBLDoc.DocTypeEnum.dtCAN1836Census

                Case CBLDoc.DocTypeEnum.dtCAN1851Census
                    Me.txtDay.Text = "12"
                    Me.cboMonth.SelectedValue = 1
                    Me.txtYear.Text = 1852

                Case CBLDoc.DocTypeEnum.dtCAN1861Census
                    Me.txtDay.Text = "14"
                    Me.cboMonth.SelectedValue = 1
                    Me.txtYear.Text = 1861

                Case CBLDoc.DocTypeEnum.dtCAN1871Census
                    Me.txtDay.Text = "2"
                    Me.cboMonth.SelectedValue = 4
                    Me.txtYear.Text = 1871

                Case CBLDoc.DocTypeEnum.dtCAN1881Census
                    Me.txtDay.Text = "4"
                    Me.cboMonth.SelectedValue = 4
                    Me.txtYear.Text = 1881

                Case CBLDoc.DocTypeEnum.dtCAN1891Census
                Case CBLDoc.DocTypeEnum.dtCAN1901Census
                    Me.txtDay.Text = "31"
                    Me.cboMonth.SelectedValue = 3
                    Me.txtYear.Text = 1901
                Case CBLDoc.DocTypeEnum.dtCAN1906Census
                    Me.txtDay.Text = "24"
                    Me.cboMonth.SelectedValue = 6
                    Me.txtYear.Text = 1906
                Case CBLDoc.DocTypeEnum.dtCAN1911Census
                    Me.txtDay.Text = "1"
                    Me.cboMonth.SelectedValue = 6
                    Me.txtYear.Text = 1911
                Case CBLDoc.DocTypeEnum.dtCAN1916Census
                    Me.txtDay.Text = "1"
                    Me.cboMonth.SelectedValue = 6
                    Me.txtYear.Text = 1916
                Case CBLDoc.DocTypeEnum.dtCAN1921Census
                    Me.txtDay.Text = "1"
                    Me.cboMonth.SelectedValue = 6
                    Me.txtYear.Text = 1921
                Case CBLDoc.DocTypeEnum.dtCAN1921CensusNL
                    Me.txtDay.Text = "1"
                    Me.cboMonth.SelectedValue = 6
                    Me.txtYear.Text = 1921
                Case CBLDoc.DocTypeEnum.dtCAN1945CensusNL
                Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus
                Case CBLDoc.DocTypeEnum.dtCAN1861AgCensus
                Case CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus
                Case CBLDoc.DocTypeEnum.dtCAN1871MortCensus
                Case CBLDoc.DocTypeEnum.dtCAN1871ManCensus
                Case CBLDoc.DocTypeEnum.dtCAN1871BldgCensus
            End Select
        End If

    End Sub

#End Region

#Region "FormDataFill"

    ''' <summary>
    ''' Copies a stored record into the controls, the reverse of FormDataGet. Extra1 and Extra2 go
    ''' to the D and SD boxes. The updated-by line is shown only when the record has a user name.
    ''' </summary>
    Private Sub FormDataFill(ByVal Directory As CBLDoc.Document)
        Me.txtD.Text = Directory.Extra1
        Me.txtSD.Text = Directory.Extra2
        Me.txtDay.Text = Directory.Day
        Me.txtYear.Text = Directory.Year

        Me.txtPersonalFileID.Text = Directory.PersonalFileID

        Me.txtDescription.Text = Directory.Description

        ' An ID of 0 means none, so Nothing is set and the combo shows no choice instead of
        ' looking for a value 0. FormDataGet turns an empty combo back into 0.
        Me.cboCounty.SelectedValue = IIf(Directory.CountyID = 0, Nothing, Directory.CountyID)
        Me.cboCity.SelectedValue = IIf(Directory.CityID = 0, Nothing, Directory.CityID)
        Me.cboTownship.SelectedValue = IIf(Directory.TownshipID = 0, Nothing, Directory.TownshipID)
        Me.cboState.SelectedValue = IIf(Directory.StateID = 0, Nothing, Directory.StateID)

        ' Month uses the same 0 means none rule.
        Me.cboMonth.SelectedValue = IIf(Directory.Month = 0, Nothing, Directory.Month)

        ' The source combo is filled from TitleID, which FormDataGet writes back from cboSource.
        Me.cboSource.SelectedValue = IIf(Directory.TitleID = 0, Nothing, Directory.TitleID)

        If Directory.UpdatedBy.Length > 0 Then
            Me.lblUpdated.Text = "Last Updated By: " & Directory.UpdatedBy & " " & Directory.UpdateDate
        End If

    End Sub

#End Region

#Region "FormDataGet"

    ''' <summary>
    ''' Copies the controls into the shared mudtCensus and returns it, so the field and the result
    ''' hold the same values. Record fields this form does not edit keep their loaded values. The
    ''' stored year comes from the census type, not from the year box. It may also raise
    ''' mblnValueChange when the preferred image differs, which is why callers build the record
    ''' before DataManage checks the flag.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Document

        ' In add mode this is -1 until DataManage assigns the new ID. In update mode it is the ID
        ' passed to ShowModal.
        mudtCensus.ID = mintDocumentID
        mudtCensus.PersonalFileID = Me.txtPersonalFileID.Text

        mudtCensus.Description = Me.txtDescription.Text

        ' The D and SD boxes are stored in the generic Extra1 and Extra2 fields, matching
        ' FormDataFill.
        mudtCensus.Extra1 = Me.txtD.Text
        mudtCensus.Extra2 = Me.txtSD.Text

        mudtCensus.Day = Me.txtDay.Text
        mudtCensus.Year = Me.txtYear.Text
        mudtCensus.PersonalFileID = Me.txtPersonalFileID.Text

        ' Testing the text rather than SelectedValue means an emptied combo stores 0, the value
        ' FormDataFill shows as no choice.
        mudtCensus.CountyID = IIf(Me.cboCounty.Text.Length = 0, 0, Me.cboCounty.SelectedValue)
        ' Country is stored as 13 for every record saved by this form.
        mudtCensus.CountryID = 13

        mudtCensus.CityID = IIf(Me.cboCity.Text.Length = 0, 0, Me.cboCity.SelectedValue)
        mudtCensus.TownshipID = IIf(Me.cboTownship.Text.Length = 0, 0, Me.cboTownship.SelectedValue)
        mudtCensus.StateID = IIf(Me.cboState.Text.Length = 0, 0, Me.cboState.SelectedValue)

        mudtCensus.Month = IIf(Me.cboMonth.Text.Length = 0, 0, Me.cboMonth.SelectedValue)
        ' DocumentTypeID takes the census type. btnReport_Click passes it to the report.
        mudtCensus.DocumentTypeID = menmCANCensusType

        mudtCensus.TitleID = IIf(Me.cboSource.Text.Length = 0, 0, Me.cboSource.SelectedValue)

        ' The year is forced from the type. For the agricultural, industrial, mortality,
        ' manufacturing and buildings censuses it is the main census year, for example 1871.
        Select Case menmCANCensusType
            Case CBLDoc.DocTypeEnum.dtCAN1836Census
                mudtCensus.Year = 1836
            Case CBLDoc.DocTypeEnum.dtCAN1851Census
                mudtCensus.Year = 1851
            Case CBLDoc.DocTypeEnum.dtCAN1861Census
                mudtCensus.Year = 1861
            Case CBLDoc.DocTypeEnum.dtCAN1871Census
                mudtCensus.Year = 1871
            Case CBLDoc.DocTypeEnum.dtCAN1881Census
                mudtCensus.Year = 1881
            Case CBLDoc.DocTypeEnum.dtCAN1891Census
                mudtCensus.Year = 1891
            Case CBLDoc.DocTypeEnum.dtCAN1901Census
                mudtCensus.Year = 1901
            Case CBLDoc.DocTypeEnum.dtCAN1906Census
                mudtCensus.Year = 1906
            Case CBLDoc.DocTypeEnum.dtCAN1911Census
                mudtCensus.Year = 1911
            Case CBLDoc.DocTypeEnum.dtCAN1916Census
                mudtCensus.Year = 1916
            Case CBLDoc.DocTypeEnum.dtCAN1921Census
                mudtCensus.Year = 1921
            Case CBLDoc.DocTypeEnum.dtCAN1921CensusNL
                mudtCensus.Year = 1921
            Case CBLDoc.DocTypeEnum.dtCAN1935CensusNL
                mudtCensus.Year = 1935
            Case CBLDoc.DocTypeEnum.dtCAN1945CensusNL
                mudtCensus.Year = 1945
            Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus
                mudtCensus.Year = 1871
            Case CBLDoc.DocTypeEnum.dtCAN1861AgCensus
                mudtCensus.Year = 1861
            Case CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus
                mudtCensus.Year = 1871
            Case CBLDoc.DocTypeEnum.dtCAN1871MortCensus
                mudtCensus.Year = 1871
            Case CBLDoc.DocTypeEnum.dtCAN1871ManCensus
                mudtCensus.Year = 1871
            Case CBLDoc.DocTypeEnum.dtCAN1871BldgCensus
                mudtCensus.Year = 1871
            Case CBLDoc.DocTypeEnum.dtCAN1901BldgCensus
                mudtCensus.Year = 1901
        End Select

        ' A different preferred image from DigitalFilesView counts as a change even if no field
        ' was edited.
        If mudtCensus.File <> Me.DigitalFilesView.PreferredImage Then
            mblnValueChange = True
        End If
        ' The record always takes the preferred image after the comparison, even when it is empty.
        mudtCensus.File = Me.DigitalFilesView.PreferredImage

        'Set the filetype if the file exists
        If Not String.IsNullOrEmpty(mudtCensus.File) Then
            mudtCensus.FileType = "Picture"
        End If

        ' A thumbnail is built only when the type is Picture and the file exists on disk. With no
        ' file name, FileType keeps its earlier value, which ShowModal blanks for non-pictures on
        ' load. A failure only shows a message: the record is still returned, with its previous
        ' thumbnail.
        Try
            If mudtCensus.FileType = "Picture" And File.Exists(mudtCensus.File) Then
                mudtCensus.Thumbnail = cDBImage.CreateThumbnailBytes(mudtCensus.File, 100)
            End If
        Catch ex As Exception
            MsgBox("Image file '" + mudtCensus.File + "' is inaccessible or wrong format.")
        End Try
        ' The date and user are stamped on every call, including calls whose result is not written
        ' because mblnValueChange is False.
        mudtCensus.UpdateDate = Now.Date
        mudtCensus.UpdatedBy = gstrUserName

        FormDataGet = mudtCensus

    End Function

#End Region

#Region "FormDataClear"

    ''' <summary>
    ''' Blanks every control through MCommon and drops the picture in picImage. btnDelete_Click
    ''' calls it after removing the record.
    ''' </summary>
    Public Sub FormDataClear()
        'reset the form data
        MCommon.FormDataClear(Me)
        Me.picImage.Image = Nothing
    End Sub

#End Region

#Region "CurrentActionType"

    Private Property CurrentActionType() As frmMain.enmActionTypes
        '--------------------------------------------------------------------------------
        'Purpose    :           Get or set the type of action with the form
        '--------------------------------------------------------------------------------
        Get
            ' Reads the field directly, so a value assigned straight to menmActionType (as
            ' btnExit_Click does) is returned without the setter's side effects.
            CurrentActionType = menmActionType
        End Get
        Set(ByVal Value As frmMain.enmActionTypes)
            ' Only the three known actions change anything. Delete mode disables every control and
            ' then re-enables Cancel, so the form can still be left.
            Select Case Value
                Case frmMain.enmActionTypes.atAdd
                    Me.menmActionType = frmMain.enmActionTypes.atAdd
                    Me.FormControlsEnabled = True
                    ' A new record has no update history, so the label is blanked.
                    Me.lblUpdated.Text = ""

                Case frmMain.enmActionTypes.atUpdate
                    Me.menmActionType = frmMain.enmActionTypes.atUpdate
                    Me.FormControlsEnabled = True

                Case frmMain.enmActionTypes.atDelete
                    Me.menmActionType = frmMain.enmActionTypes.atDelete
                    Me.FormControlsEnabled = False
                    Me.btnCancel.Enabled = True
                    Me.lblUpdated.Text = ""

            End Select
        End Set
    End Property

#End Region

#Region "FormControlsEnabled"

    Private Property FormControlsEnabled() As Boolean
        '--------------------------------------------------------------------------------
        'Purpose    :           If True, set all controls on the Form to enabled.
        '                       Else, set all controls on the Form to disabled.
        '--------------------------------------------------------------------------------
        Get
            ' txtDay stands in for the whole form when the state is read.
            FormControlsEnabled = Me.txtDay.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Dim ctl As New Control
            ' Only the top-level controls are set. Controls inside a container take their
            ' effective enabled state from that container.
            For Each ctl In Me.Controls
                ctl.Enabled = Value
            Next
        End Set
    End Property

#End Region

#Region "btnDelete_Click"

    ''' <summary>
    ''' After a Yes answer, deletes the record in this order: the digital files list is cleared, the
    ''' document is deleted, the change flag is dropped and the form blanked. Delete mode is then
    ''' set, so Form_Closing skips both its save prompt and its add-mode delete. A No answer leaves
    ''' everything as it was.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ReturnCode As Windows.Forms.DialogResult
        Try
            ReturnCode = MsgBox("You are about to delete this census record and all linked records. Continue?", _
                MsgBoxStyle.YesNo, "Delete?")

            If ReturnCode = MsgBoxResult.Yes Then
                Me.DigitalFilesView.ClearList()
                DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                mblnValueChange = False
                FormDataClear()
                ' Setting delete mode before Close matters. In add or update mode, Form_Closing
                ' would try to delete or save a record that is already gone.
                Me.CurrentActionType = frmMain.enmActionTypes.atDelete
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." + vbNewLine + "Source: " + ex.TargetSite.ReflectedType.Name + "." + _
                ex.TargetSite.Name + vbNewLine + "Description: " + ex.Message, _
                MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

#Region "btnLink_Click"

    ''' <summary>
    ''' Lets the user pick existing people or businesses in frmLink and links each picked ID to this
    ''' record. It then refreshes the grid and selects the row of the first ID picked. frmLink
    ''' returns one comma-separated string: "12,40" links 12 and then 40, and selects 12. An empty
    ''' string links nothing, but the grid is still reloaded.
    ''' </summary>
    Private Sub btnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink.Click, ToolStripMenuItemLink.Click
        Dim arr() As String = Nothing
        Dim ds As DataSet
        Dim clsData As CBLCommon
        Dim clsCBLCensus As CBLCensus
        Dim frmLink As frmLink
        Dim ReturnCode As Integer
        Dim strLinkID As String
        Dim gridrow As Janus.Windows.GridEX.GridEXRow

        Try
            frmLink = New frmLink
            ds = New DataSet
            clsData = New CBLCommon
            clsCBLCensus = New CBLCensus

            ' The choice list and the kind of link follow the grid mode, so people and businesses
            ' are never mixed in one pass.
            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                ds = clsData.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing)
                frmLink.ShowModal(ds, "", "", "People")
            Else
                If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                    ds = clsData.ViewDataGet(CBLCommon.enmViewTypes.vtBusinessLink, CBLDoc.DocTypeEnum.dtNothing)
                    frmLink.ShowModal(ds, "", "", "Business")
                End If
            End If

            If frmLink.LinkIDs.Length > 0 Then
                ' Each part is converted with CInt below, so every part must be a whole number.
                arr = frmLink.LinkIDs.Split(","c)

                For Each strLinkID In arr
                    If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                        ' -1 is passed as the last argument. btnNew_Click passes a variable there
                        ' and reads it afterwards.
                        ReturnCode = clsCBLCensus.CensusLink(menmCANCensusType, mudtCensus.ID, CInt(strLinkID), "People", -1)
                    Else
                        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                            ReturnCode = clsCBLCensus.CensusLink(menmCANCensusType, mudtCensus.ID, CInt(strLinkID), "Business", -1)
                        End If
                    End If
                Next
            End If

            ' The grid must be rebound before the search below, so the new rows are in it.
            LinkGrid()

            If frmLink.LinkIDs.Length > 0 Then
                For Each gridrow In grdLink.GetRows
                    If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                        ' Only the first picked ID decides which row is selected and made current.
                        If gridrow.Cells("PersonID").Value = arr(0) Then
                            grdLink.SelectedItems.Clear()
                            grdLink.SelectedItems.Add(gridrow.Position)
                            grdLink.Row = gridrow.Position
                            Exit For
                        End If
                    Else
                        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                            If gridrow.Cells("BusinessID").Value = arr(0) Then
                                grdLink.SelectedItems.Clear()
                                grdLink.SelectedItems.Add(gridrow.Position)
                                grdLink.Row = gridrow.Position
                                Exit For
                            End If
                        End If
                    End If
                Next

                ' Focus moves to the grid so the selected row is visible as current.
                grdLink.Select()

            End If

            frmLink.Dispose()
            frmLink = Nothing
            ds.Dispose()
            ds = Nothing

            clsCBLCensus = Nothing
            clsData = Nothing

            System.GC.Collect()


        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." + vbNewLine + "Source: " + ex.TargetSite.ReflectedType.Name + "." + _
                    ex.TargetSite.Name + vbNewLine + "Description: " + ex.Message, _
                    MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

#Region "btnUnLink_Click"

    ''' <summary>
    ''' Removes the link in the current grid row, found by its ID column, then reloads the grid.
    ''' Nothing happens when no row is selected. This handler deletes no person or business itself.
    ''' </summary>
    Private Sub btnUnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUnlink.Click

        Dim clsCBLCensus As CBLCensus
        Dim clsData As CBLCommon
        Dim ds As DataSet
        Dim intLinkID As Integer
        Dim ReturnCode As Integer

        Try
            clsData = New CBLCommon
            clsCBLCensus = New CBLCensus
            ds = New DataSet

            If Me.grdLink.SelectedItems.Count = 0 Then
                Exit Sub
            End If

            ' ID is the link's own ID, the same value the double-click handler passes to the
            ' detail forms and stores in mintPrevDetailId.
            intLinkID = Me.grdLink.GetRow.Cells("ID").Value

            ' If this link was the last one opened in a detail form, it is forgotten, so the next
            ' double-click or New does not treat a removed link as the previous detail.
            If mintPrevDetailId = intLinkID Then
                mintPrevDetailId = -1
            End If

            ' Unlinking is keyed by census type and link ID alone; the document ID is not needed.
            ReturnCode = clsCBLCensus.CensusUnLink(menmCANCensusType, intLinkID)

            LinkGrid()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." + vbNewLine + "Source: " + ex.TargetSite.ReflectedType.Name + "." + _
                    ex.TargetSite.Name + vbNewLine + "Description: " + ex.Message, _
                    MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

#Region "grdLink_DoubleClick"

    ''' <summary>
    ''' Opens the detail form for the current row's link, chosen by census type, with the row's name
    ''' as its title. First, if the row has no details, a detail form was opened before in this grid
    ''' mode, and this is a different row, FillDetails is asked. When it returns True, the previous
    ''' link ID goes to the detail form instead of -1. Afterwards the row is remembered as the
    ''' previous detail and the grid is reloaded.
    ''' </summary>
    Private Sub grdLink_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdLink.DoubleClick, ToolStripMenuItemEdit.Click
        'Not sure why but editing this way fails when we edit the grid directly

        Dim intDetailID As Integer = -1
        Dim blnPromptForNext As Boolean = False

        ' Both tests are evaluated here, since And does not short-circuit. The block runs only
        ' when the grid has rows and a current row.
        If grdLink.RowCount > 0 And grdLink.GetRow() IsNot Nothing Then
            Dim intLinkID As Integer = grdLink.GetRow.Cells("ID").Value
            ' The position is kept so the same row can be made current again after LinkGrid
            ' rebinds the grid.
            Dim intCurrentSelectedRow As Integer = grdLink.Row
            Dim strName As String

            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                ' People rows are titled "Given Surname", for example "Mary Smith". Business rows
                ' use the business name.
                strName = grdLink.GetRow.Cells("Given Name").Value & Space(1) & grdLink.GetRow.Cells("Surname").Value
            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                strName = grdLink.GetRow.Cells("Business/Organization Name").Value
            End If

            ' Details is 0 or 1. A row with 0 is one for which FillDetails may be offered.
            blnPromptForNext = Not CBool(grdLink.GetRow.Cells("Details").Value)

            ' mblnWasOpened is needed because mintPrevDetailId is -1 before any detail form has
            ' been opened.
            If blnPromptForNext AndAlso intLinkID <> mintPrevDetailId AndAlso mblnWasOpened Then
                If FillDetails() = True Then
                    intDetailID = mintPrevDetailId
                End If
            End If

            ' Each census type has its own detail form. All receive this form, the link ID and the
            ' chosen previous detail ID.
            Select Case menmCANCensusType

                Case CBLDoc.DocTypeEnum.dtCAN1836Census
                    Dim frmDetail As New frm1836CanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1851Census
                    Dim frmDetail As New frm1851CanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1861AgCensus
                    Dim frmDetail As New frm1861AgCanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1861Census
                    Dim frmDetail As New frm1861CanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus
                    Dim frmDetail As New frm1871AgCanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1871BldgCensus
                    Dim frmDetail As New frm1871BldgCanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1871Census
                    Dim frmDetail As New frm1871CanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, CBLDoc.DocTypeEnum.dtCAN1871Census, intDetailID)

                ' The 1881 census reuses the 1871 detail form and passes the 1871 type, with the
                ' married, read and write boxes disabled.
                Case CBLDoc.DocTypeEnum.dtCAN1881Census
                    Dim frmDetail As New frm1871CanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.chkMarried.Enabled = False
                    frmDetail.chkRead.Enabled = False
                    frmDetail.chkWrite.Enabled = False
                    frmDetail.ShowModal(Me, intLinkID, CBLDoc.DocTypeEnum.dtCAN1871Census, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus
                    Dim frmDetail As New frm1871CanadaIndustryDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1871MortCensus
                    Dim frmDetail As New frm1871CanadaMortDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1871ManCensus
                    Dim frmDetail As New frm1871ManCanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1891Census
                    Dim frmDetail As New frm1891CanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1901BldgCensus
                    Dim frmDetail As New frm1901BldgCanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1901Census
                    Dim frmDetail As New frm1901CanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1906Census
                    Dim frmDetail As New frm1906CanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1911Census
                    Dim frmDetail As New frm1911CanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1916Census
                    Dim frmDetail As New frm1916CanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1921Census
                    Dim frmDetail As New frm1921CanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1921CensusNL
                    Dim frmDetail As New frm1921NLCanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1935CensusNL
                    Dim frmDetail As New frm1935CanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

                Case CBLDoc.DocTypeEnum.dtCAN1945CensusNL
                    Dim frmDetail As New frm1945CanadaDetail()
                    frmDetail.Text = strName
                    frmDetail.ShowModal(Me, intLinkID, intDetailID)

            End Select
            ' Set after the detail form closes, whatever its result, so the next row opened can be
            ' offered FillDetails against this one.
            mblnWasOpened = True
            mintPrevDetailId = intLinkID

            ' Rebinding shows any details the form stored; restoring the row keeps the user's
            ' place in the list.
            LinkGrid()
            grdLink.Row = intCurrentSelectedRow
        End If
    End Sub

#End Region

#Region "Form_Closing"

    ''' <summary>
    ''' Decides what happens to the record when the dialog closes, by mode. In update mode with
    ''' changes, from the form flag or the digital files, the user may save, and the same personal
    ''' file number warnings as btnExit_Click can cancel the close. In add mode the record inserted
    ''' by ShowModal is deleted: after a discard prompt if it changed, silently if not; refusing the
    ''' prompt keeps the form open. Delete mode does nothing further here.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim ReturnCode As System.Windows.Forms.DialogResult
        Dim clsDoc As CBLDoc
        Dim intDuplPFNCount As Integer

        Try

            ' Edits to the digital files count as changes to the record.
            mblnValueChange = mblnValueChange Or Me.DigitalFilesView.ValueChange

            If menmActionType = frmMain.enmActionTypes.atUpdate Then
                If mblnValueChange = True Then
                    ' Answering No closes without saving, and the record keeps what was last
                    ' written.
                    If MsgBox("You have got unsaved data in the form." & vbNewLine & "Would you like to save data?", MsgBoxStyle.YesNo, "Unsaved Data") = MsgBoxResult.Yes Then
                        If CBool(ghtSettings("Warn for missing PFN")) Then
                            If Me.txtPersonalFileID.Text = "" Then
                                ReturnCode = MessageBox.Show("Warning:  You have not entered a Personal File #." + vbCrLf + "Do you want to save the record without any value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

                                If ReturnCode = DialogResult.No Then
                                    ' Cancelling the close keeps the form open with all edits, so
                                    ' the user can enter a number.
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If

                        ' Unlike btnExit_Click, this check runs only in update mode, because only
                        ' that branch reaches it.
                        If CBool(ghtSettings("Warn for dupl PFN")) Then
                            clsDoc = New CBLDoc
                            intDuplPFNCount = clsDoc.GetPFNCount(Me.txtPersonalFileID.Text.Trim, Me.mudtCensus.PersonalFileID)

                            If intDuplPFNCount > 0 Then
                                ReturnCode = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." + vbCrLf + "Do you want to save the record with the duplicate value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                If ReturnCode = DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If

                        ' As in btnExit_Click, the layout is stored before the record is written.
                        SaveLayout()

                        ' FormDataGet is evaluated before DataManage checks the flag, so the
                        ' collected values and an image change are both included.
                        Me.DataManage(2, Me.FormDataGet)

                        ' Vitals are checked only after a save that the user accepted.
                        UpdateVitals()
                    End If
                End If
            Else
                ' A record still in add mode was inserted on open but never switched to update by
                ' btnExit_Click or a saving report.
                If menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange Then
                    If MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                        Me.DigitalFilesView.ClearList()
                        ' The digital files list is cleared before the record is deleted, as in
                        ' btnDelete_Click.
                        DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                    Else
                        e.Cancel = True
                    End If
                Else
                    ' An untouched new record is removed without asking, so opening and closing an
                    ' add form leaves nothing behind.
                    If menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange = False Then
                        DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                    End If
                End If
            End If

            If e.Cancel = False Then
                ' Handlers are removed only when the form really closes. A cancelled close keeps
                ' them for the form that stays open.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Project Name: CLOOZ." + vbNewLine + "Source: " + ex.TargetSite.ReflectedType.Name + "." + _
                    ex.TargetSite.Name + vbNewLine + "Description: " + ex.Message, _
                  MsgBoxStyle.Critical, "Error")
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." + vbNewLine + "Source: " + ex.TargetSite.ReflectedType.Name + "." + _
                    ex.TargetSite.Name + vbNewLine + "Description: " + ex.Message, _
                  MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

#Region "btnSource_Click"

    ''' <summary>
    ''' Passes -1, which OpenSource treats as a request to choose or create a source rather than
    ''' open a known one.
    ''' </summary>
    Private Sub btnSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSource.Click
        OpenSource(-1)
    End Sub

#End Region

#Region "Variable declaration"

    ''' <summary>
    ''' Census data access used for loading links in LinkGrid and UpdateVitals, and for linking and
    ''' unlinking in btnNew_Click.
    ''' </summary>
    Private mclsCensus As New CBLCensus
    ''' <summary>
    ''' ID of the document being edited, as passed to ShowModal. In add mode DataManage replaces it
    ''' with the new ID.
    ''' </summary>
    Private mintDocumentID As Integer
    Private menmActionType As frmMain.enmActionTypes
    ''' <summary>
    ''' The record shared by ShowModal, FormDataGet, DataManage and the close handlers. FormDataGet
    ''' updates it in place.
    ''' </summary>
    Private mudtCensus As CBLDoc.Document
    ''' <summary>
    ''' True when the record has changes not yet written; DataManage adds or updates only when it is
    ''' set. It is Public, so code outside this class can raise it too.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mdsLinkToBusiness As New DataSet
    ''' <summary>
    ''' Dataset currently bound to grdLink, for whichever grid mode is active.
    ''' </summary>
    Private mdsLink As New DataSet

    ''' <summary>
    ''' Selects the people or business grid. It decides which links are loaded and created, and
    ''' which layout setting is used.
    ''' </summary>
    Private menmGridMode As CBLLink.LinkTypeEnum
    ''' <summary>
    ''' Title suffix built by ControlsInit. It is also the source of the add-mode year.
    ''' </summary>
    Private mstrYear As String

    Private mclsLink As New CBLLink

    ''' <summary>
    ''' False while ShowModal sets the form up. While False, it enables LinkGrid's business fallback
    ''' and mutes the radio handlers, until just before the dialog shows.
    ''' </summary>
    Private mbFormLoaded As Boolean = False
    Private menmCANCensusType As CBLDoc.DocTypeEnum

    ''' <summary>
    ''' True once a detail form has been opened in the current grid mode. The radio handlers reset
    ''' it.
    ''' </summary>
    Private mblnWasOpened As Boolean
    ''' <summary>
    ''' Link ID of the row last opened in a detail form, or -1. It is compared with the current row
    ''' before FillDetails is offered.
    ''' </summary>
    Private mintPrevDetailId As Integer = -1
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Source dictionary bound to cboSource. OpenSource reloads it after a source is chosen or
    ''' edited.
    ''' </summary>
    Public mdsSource As New DataSet
    Public mdsCity As New DataSet
    Public mdsCounty As New DataSet
    Public mdsTownship As New DataSet
    Public mdsState As New DataSet
    Dim clsSortKey As GridEXSortKey
    Dim enmSortOrder As Janus.Windows.GridEX.SortOrder
    Dim intColIndex As Integer
    Dim htCol As Hashtable

#End Region

    ''' <summary>
    ''' Shows the record's picture once the form is visible, and only when a file name is set and
    ''' the type is Picture. ShowModal has already blanked other file types.
    ''' </summary>
    Private Sub frmCanadaCensus_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        If Not String.IsNullOrEmpty(mudtCensus.File) And mudtCensus.FileType = "Picture" Then
            DigitalFilesView.PictureShow(mudtCensus.File)
        End If
    End Sub

#Region "Public UpdateVitals"

    ''' <summary>
    ''' Checks the vitals of the linked people; mdsLink holds the businesses while the business
    ''' grid is shown, so the people links are read for it.
    ''' </summary>
    Private Sub UpdateVitals()
        ' btnExit_Click and Form_Closing call this after their save, so mudtCensus already holds
        ' the values just written.
        Dim clsVit As New CSyncExport(mintDocumentID, CSyncExport.SyncExportType.Document, menmCANCensusType, Nothing, False, True, 0)
        clsVit.CheckVitalUpdates(mclsCensus.CensusLinkDataGet(menmCANCensusType, mintDocumentID, "People"), mudtCensus)
        clsVit = Nothing
    End Sub

#End Region

#Region "Private SaveLayout"

    ''' <summary>
    ''' Stores the current grid layout in ghtSettings under the setting name of the people or
    ''' business grid, where LoadLayout reads it back. The old entry is removed and the settings
    ''' saved before the new encoded layout is added, so the name appears once. The new value is
    ''' only added to the in-memory settings here. It must run before menmGridMode changes, or the
    ''' layout is stored under the other grid's name.
    ''' </summary>
    Private Sub SaveLayout()
        Dim strSettingName As String
        Dim strLayout As String

        'Delete previous links
        MCommon.ClearLinkSettings()

        ' The two setting names keep the people and business grids' column layouts apart.
        If Me.menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            strSettingName = "LinkGrid Canadian Censuses"
        ElseIf Me.menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            strSettingName = "LinkGrid Canadian Censuses Business"
        End If

        strLayout = Me.grdLink.GetLayout.LayoutString
        If ghtSettings.ContainsKey(strSettingName) Then
            ghtSettings.Remove(strSettingName)
            SettingsSave(ghtSettings)
        End If
        ' The layout string is encoded with MCommon before storing. LoadLayout decodes it with the
        ' matching call.
        strLayout = MCommon.EncodeXMLString(strLayout)
        ghtSettings.Add(strSettingName, strLayout)

    End Sub

#End Region

#Region "Private LoadLayout"

    ''' <summary>
    ''' Applies the saved layout for the current grid mode, if any. It then makes the grid
    ''' read-only, hides the group-by box and makes Tab move between controls. CurrentLayout is set
    ''' to Nothing first, so LinkGrid can tell whether a saved layout was applied. An empty stored
    ''' string counts as no layout.
    ''' </summary>
    Private Sub LoadLayout()
        Dim strSettingName As String = ""
        Dim strLayout As String
        Dim layout1 As GridEXLayout

        Me.grdLink.CurrentLayout = Nothing

        If Me.menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            strSettingName = "LinkGrid Canadian Censuses"
        ElseIf Me.menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            strSettingName = "LinkGrid Canadian Censuses Business"
        End If

        If strSettingName <> "" Then
            If ghtSettings.ContainsKey(strSettingName) Then
                strLayout = ghtSettings(strSettingName)
                If strLayout <> "" Then
                    strLayout = MCommon.DecodeXMLString(strLayout)
                    layout1 = New GridEXLayout
                    layout1.LayoutString = strLayout
                    ' Old layouts are cleared so the grid holds only the restored one.
                    Me.grdLink.Layouts.Clear()
                    Me.grdLink.Layouts.Add(layout1)
                    Me.grdLink.CurrentLayout = layout1
                End If
            End If
        End If

        ' These settings are applied on every load, whether or not a saved layout was found.
        Me.grdLink.CellToolTip = CellToolTip.ShowForRowsWithErrors
        Me.grdLink.GroupByBoxVisible = False
        Me.grdLink.AllowEdit = InheritableBoolean.False
        Me.grdLink.HideSelection = HideSelection.Highlight
        Me.grdLink.TabKeyBehavior = TabKeyBehavior.ControlNavigation

    End Sub

#End Region

#Region "IEsourceHoster implementation"

    Public Sub OpenSource(ByVal iID As Object) Implements IEsourceHoster.OpenSource
        '~~~~~~~~~~~~~~~~~~~~
        'Purpose:   Called from property form when source has been opened
        '           so that appropriate actions can be taken
        '
        'Outputs:   -
        'Returns:   -
        '
        '~~~~~~~~~~~~~~~~~~~~
        Dim intBasketID As Integer
        Dim arlParam As ArrayList
        Dim inlParam As OleDb.OleDbParameter
        Dim dsSource As DataSet
        Dim lngDocTypeID As Long
        Dim lngSourceID As Long

        Try
            ' -1 opens the source list. Any other value is taken as an existing source ID and
            ' opened in its editor.
            intBasketID = CInt(iID)

            If intBasketID = -1 Then
                Dim frmSource As New frmSources
                ' intBasketID is checked again after the dialog. A value above -1 is treated as
                ' the source chosen or created, which is reloaded into cboSource and selected.
                frmSource.ShowModal(intBasketID)
                If intBasketID > -1 Then
                    Me.mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    MCommon.ComboInit(Me.cboSource, Me.mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    'now select this new record in the combo
                    Me.cboSource.SelectedValue = intBasketID
                End If
            Else
                'first see what type of source this is
                Dim blnOK As Boolean = False
                lngSourceID = intBasketID

                'standard code to get the data row for this ID
                gclsDAClooz.mcomCommand.Parameters.Clear()
                arlParam = New ArrayList
                inlParam = New OleDb.OleDbParameter("SourceID", intBasketID)
                arlParam.Add(inlParam)
                dsSource = CType(gclsDAClooz.SPExecute("qrySourceGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, arlParam), DataSet)
                ' Reads the first row. An ID with no row fails here, and the Catch reports it.
                lngDocTypeID = dsSource.Tables(0).Rows(0).Item("DocumentTypeID")
                If lngDocTypeID = 0 Then
                    'this is for historical reasons - at one time the source type was
                    'blank (0)
                    lngDocTypeID = 97
                End If

                ' The source type picks the editor; the register form serves three of the types. A
                ' type not listed opens nothing and leaves blnOK False.
                Select Case lngDocTypeID
                    Case 95 'Microfilmed sovereign book
                        Dim frm As New frmSourceBook
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lngDocTypeID, lngSourceID, 0, True)
                        blnOK = frm.IsClosedOK
                    Case 96 ' Certificate
                        Dim frm As New frmSourceCertificate
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lngDocTypeID, lngSourceID, 0, True)
                        blnOK = frm.IsClosedOK
                    Case 97 'Cemetery records
                        Dim frm As New frmSourceRegister
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lngDocTypeID, lngSourceID, 0, True)
                        blnOK = frm.IsClosedOK
                    Case 98 'Anglican church records
                        Dim frm As New frmSourceRegister
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lngDocTypeID, lngSourceID, 0, True)
                        blnOK = frm.IsClosedOK
                    Case 101 'Adoption register
                        Dim frm As New frmSourceRegister
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lngDocTypeID, lngSourceID, 0, True)
                        blnOK = frm.IsClosedOK
                    Case 99 'Journal
                        Dim frm As New frmSourceJournal
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lngDocTypeID, lngSourceID, 0, True)
                        blnOK = frm.IsClosedOK
                    Case 100 'newspaper
                        Dim frm As New frmSourceNewspaper
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lngDocTypeID, lngSourceID, 0, True)
                        blnOK = frm.IsClosedOK
                    Case 102 'web site
                        Dim frmweb As New frmSourceWeb
                        frmweb.ShowModal(frmMain.enmActionTypes.atUpdate, lngDocTypeID, lngSourceID, 0, True)
                        blnOK = frmweb.IsClosedOK
                End Select
                'now update the combo if source opened OK
                If blnOK = True And lngSourceID > -1 Then
                    Me.mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    MCommon.ComboInit(Me.cboSource, Me.mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    Me.cboSource.SelectedValue = intBasketID
                End If
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." + vbNewLine + "Source: " + ex.TargetSite.ReflectedType.Name + "." + _
             ex.TargetSite.Name + vbNewLine + "Description: " + ex.Message, _
           MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' When gblnUseTemplate is on, copies template values into the new record: personal file
    ''' number, digital files, source, and links to the template's people and, for the industrial
    ''' census only, businesses. It needs mudtCensus.ID, so ShowModal calls it after DataManage has
    ''' inserted the record and before LinkGrid shows the links.
    ''' </summary>
    Private Sub TemplateHandle()
        If gblnUseTemplate Then
            Me.txtPersonalFileID.Text = gstrTemplatePersonalFileID
            DigitalFilesView.InsertCollection(gcollectTemplateDigitalFiles)
            ' A template source of 0 means none and leaves the combo empty, as FormDataFill does.
            Me.cboSource.SelectedValue = IIf(gintTemplateSourceID = 0, Nothing, gintTemplateSourceID)

            ' Insert selected linked records
            Dim clsMainCensus As New CBLCensus
            Dim pnlTemplateLink As Integer
            Dim bsnTemplateLink As Integer
            Dim intDetailId As Integer

            If gaintTemplateLinkedPeople IsNot Nothing Then
                For Each pnlTemplateLink In gaintTemplateLinkedPeople
                    ' Each link is written straight away, with -1 as the last argument, as in
                    ' btnLink_Click.
                    intDetailId = clsMainCensus.CensusLink(menmCANCensusType, mudtCensus.ID, pnlTemplateLink, "People", -1)
                Next
            End If

            'Insert selected linked business
            If gaintTemplateLinkedBusiness IsNot Nothing AndAlso menmCANCensusType = CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus Then
                For Each bsnTemplateLink In gaintTemplateLinkedBusiness
                    intDetailId = clsMainCensus.CensusLink(menmCANCensusType, mudtCensus.ID, bsnTemplateLink, "Business", -1)
                Next

            End If

        End If

        mblnValueChange = True

    End Sub

#Region " btnReport_Click "

    ''' <summary>
    ''' Saves pending changes, then opens the census report for this record, as a business or person
    ''' report according to the grid mode. A save switches the mode to atUpdate, so Form_Closing
    ''' will no longer delete a new record.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try

            ' With nothing changed, nothing is written and an add-mode record stays in add mode.
            If mblnValueChange = True Then
                Me.menmActionType = frmMain.enmActionTypes.atUpdate
                Me.DataManage(2, Me.FormDataGet)
            End If

            mblnValueChange = False

            Me.Cursor = Cursors.WaitCursor
            Dim frmReport As New frmReportView

            ' The report type follows the grid mode, so the report lists the same kind of link the
            ' grid shows.
            If Me.menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                frmReport.ShowCensusReport(Me.mudtCensus.ID, mudtCensus.DocumentTypeID, "", frmReportView.ReportTypeEnum.Business)
            Else
                frmReport.ShowCensusReport(Me.mudtCensus.ID, mudtCensus.DocumentTypeID, "", frmReportView.ReportTypeEnum.Person)
            End If

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' The cursor is restored on failure too, before the message appears.
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." + vbNewLine + "Source: " + ex.TargetSite.ReflectedType.Name + "." + _
                ex.TargetSite.Name + vbNewLine + "Description: " + ex.Message, _
                MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Creates a blank person or business, links it to this record and opens the census type's
    ''' detail form for the new link. OK copies the entered names into the new person, or the
    ''' company name into the business. Any other result unlinks and deletes the new entry again, so
    ''' a cancel leaves no blank entries. The grid is then reloaded and the new row, if kept, is
    ''' selected.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, ToolStripMenuItemNew.Click

        Dim clsCommon As CBLCommon
        Dim clsLink As CBLLink
        Dim clsPeople As CBLPeople
        Dim clsBusiness As CBLBusiness
        Dim intDetailID As Integer
        Dim intActualLinkID As Integer
        Dim intPrevDetailID As Integer
        Dim strParentTitle As String
        Dim udtPeople As CBLPeople.Person
        Dim udtBusiness As CBLBusiness.Business
        Dim gridrow As Janus.Windows.GridEX.GridEXRow

        Try
            clsCommon = New CBLCommon
            clsLink = New CBLLink
            clsPeople = New CBLPeople
            clsBusiness = New CBLBusiness

            intPrevDetailID = -1
            Select Case menmGridMode

                Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                    udtPeople = New CBLPeople.Person
                    udtPeople.Surname = ""
                    udtPeople.Given = ""
                    udtPeople.Prefix = ""
                    udtPeople.Suffix = ""
                    udtPeople.AltSurnames = ""
                    udtPeople.MarriedNames = ""
                    udtPeople.BirthYear = ""
                    udtPeople.MarriageYear = ""
                    udtPeople.DeathYear = ""
                    udtPeople.SortBirth = ""
                    udtPeople.SortDeath = ""
                    udtPeople.SortMarriage = ""
                    udtPeople.Remarks = ""
                    ' The new ID is one above the current maximum; a maximum of 120 gives 121. The
                    ' person is written before linking so the link can refer to it.
                    udtPeople.PersonID = clsPeople.MaxIDGet + 1

                    udtPeople.UpdateDate = Now.Date
                    udtPeople.UpdatedBy = gstrUserName

                    clsPeople.PersonAdd(udtPeople)


                Case CBLLink.LinkTypeEnum.ltDocumentToBusiness

                    udtBusiness = New CBLBusiness.Business
                    ' Businesses get their ID the same way. Only the ID, date and user are set
                    ' before the detail form runs.
                    udtBusiness.BusinessID = clsBusiness.MaxIDGet + 1
                    udtBusiness.UpdateDate = Now.Date
                    udtBusiness.UpdatedBy = gstrUserName

                    clsBusiness.BusinessAdd(udtBusiness)

            End Select

            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                ' intActualLinkID starts at 0 and is passed to CensusLink. The detail form and the
                ' unlink on cancel use the value it holds after this call.
                intDetailID = mclsCensus.CensusLink(menmCANCensusType, mudtCensus.ID, udtPeople.PersonID, "People", intActualLinkID)
            Else
                If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                    intDetailID = mclsCensus.CensusLink(menmCANCensusType, mudtCensus.ID, udtBusiness.BusinessID, "Business", intActualLinkID)

                End If
            End If


            ' The detail form shows this title until a name exists for the new entry.
            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                strParentTitle = "New Person (Census)"
            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                strParentTitle = "New Business (Census)"
            End If

            ' The same FillDetails rule as grdLink_DoubleClick. A new link has no details, so only
            ' the previous-link check and mblnWasOpened apply.
            If intActualLinkID <> mintPrevDetailId AndAlso mblnWasOpened Then
                If FillDetails() = True Then
                    intPrevDetailID = mintPrevDetailId
                End If
            End If

            Select Case menmCANCensusType

                ' Every case follows one pattern: show the form, then keep or undo on its
                ' DialogResult. The 1836, 1871 agricultural, 1871 and 1901 buildings, and 1871
                ' manufacturing cases do not set RequireName; the others set it before showing and
                ' reset it afterwards.
                Case CBLDoc.DocTypeEnum.dtCAN1836Census
                    Dim frmDetail As New frm1836CanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)

                    ' Only the surname and given name from the detail form are copied into the
                    ' person record.
                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID

                    Else
                        ' Cancel undoes this click: the link made above is removed and the blank
                        ' person deleted.
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1851Census
                    Dim frmDetail As New frm1851CanadaDetail()
                    frmDetail.Text = strParentTitle
                    ' RequireName is turned on only for this dialog and reset once it closes.
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1861AgCensus
                    Dim frmDetail As New frm1861AgCanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1861Census
                    Dim frmDetail As New frm1861CanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus
                    Dim frmDetail As New frm1871AgCanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1871BldgCensus
                    Dim frmDetail As New frm1871BldgCanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1871Census
                    Dim frmDetail As New frm1871CanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.RequireName = True
                    ' The 1871 form takes the census type as an extra argument, unlike most other
                    ' detail forms.
                    frmDetail.ShowModal(Me, intActualLinkID, CBLDoc.DocTypeEnum.dtCAN1871Census, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

                ' As in grdLink_DoubleClick, the 1881 census reuses the 1871 form and type, with
                ' the married, read and write boxes disabled.
                Case CBLDoc.DocTypeEnum.dtCAN1881Census
                    Dim frmDetail As New frm1871CanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.chkMarried.Enabled = False
                    frmDetail.chkRead.Enabled = False
                    frmDetail.chkWrite.Enabled = False
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, CBLDoc.DocTypeEnum.dtCAN1871Census, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus
                    Dim frmDetail As New frm1871CanadaIndustryDetail()
                    frmDetail.Text = strParentTitle
                    ' The industrial census can be in either grid mode. It therefore requires a
                    ' person name or a company name and keeps or removes the matching new entry.
                    If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                        frmDetail.RequireName = True
                    Else
                        frmDetail.RequireCompanyName = True
                    End If
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireCompanyName = False
                    frmDetail.RequireName = False

                    If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                        If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPeople.Surname = frmDetail.DetailData.Surname
                            udtPeople.Given = frmDetail.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPeople)
                            mblnWasOpened = True
                            mintPrevDetailId = intActualLinkID
                        Else
                            intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                            clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                        End If
                    ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                        If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                            ' Only the company name is copied back into the new business record.
                            udtBusiness.BusinessName = frmDetail.DetailData.Company
                            clsBusiness.BusinessUpdate(udtBusiness)
                            mblnWasOpened = True
                            mintPrevDetailId = intActualLinkID
                        Else
                            intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                            clsBusiness.BusinessDelete(udtBusiness.BusinessID.ToString)
                        End If
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1871MortCensus
                    Dim frmDetail As New frm1871CanadaMortDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1871ManCensus
                    Dim frmDetail As New frm1871ManCanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName

                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1891Census
                    Dim frmDetail As New frm1891CanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1901BldgCensus
                    Dim frmDetail As New frm1901BldgCanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName

                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1901Census
                    Dim frmDetail As New frm1901CanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1906Census
                    Dim frmDetail As New frm1906CanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1911Census
                    Dim frmDetail As New frm1911CanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1916Census
                    Dim frmDetail As New frm1916CanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1921Census
                    Dim frmDetail As New frm1921CanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1921CensusNL
                    Dim frmDetail As New frm1921NLCanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1935CensusNL
                    Dim frmDetail As New frm1935CanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtCAN1945CensusNL
                    Dim frmDetail As New frm1945CanadaDetail()
                    frmDetail.Text = strParentTitle
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intActualLinkID, intPrevDetailID)
                    frmDetail.RequireName = False

                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPeople.Surname = frmDetail.DetailData.Surname
                        udtPeople.Given = frmDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(udtPeople)
                        mblnWasOpened = True
                        mintPrevDetailId = intActualLinkID
                    Else
                        intDetailID = mclsCensus.CensusUnLink(menmCANCensusType, intActualLinkID)
                        clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                    End If

            End Select

            ' The grid must be rebound before the search for the new row. If the row was removed
            ' on cancel, nothing matches and the selection stays as LinkGrid left it.
            LinkGrid()

            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                For Each gridrow In grdLink.GetRows
                    If gridrow.Cells("PersonID").Value = udtPeople.PersonID Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(gridrow.Position)
                        grdLink.Row = gridrow.Position
                        Exit For
                    End If
                Next
            Else
                If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                    For Each gridrow In grdLink.GetRows

                        If gridrow.Cells("BusinessID").Value = udtBusiness.BusinessID Then
                            grdLink.SelectedItems.Clear()
                            grdLink.SelectedItems.Add(gridrow.Position)
                            grdLink.Row = gridrow.Position
                            Exit For
                        End If
                    Next
                End If
            End If
            ' Focus moves to the grid in both modes.
            grdLink.Select()


        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." + vbNewLine + "Source: " + ex.TargetSite.ReflectedType.Name + "." + _
                    ex.TargetSite.Name + vbNewLine + "Description: " + ex.Message, _
                    MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Switches the grid to linked people once the form is loaded. SaveLayout runs before the mode
    ''' changes, so the layout is stored under the grid being left. mblnWasOpened is reset so
    ''' FillDetails is not offered against a row from the other grid. The stored sort key and column
    ''' table are cleared before LinkGrid reloads.
    ''' </summary>
    Private Sub radioPeople_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioPeople.CheckedChanged
        If mbFormLoaded Then
            If radioPeople.Checked Then
                SaveLayout()
                menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
                mblnWasOpened = False
                clsSortKey = Nothing
                htCol = Nothing
                LinkGrid()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as radioPeople_CheckedChanged, for the business grid. Only the industrial census
    ''' reaches it, because radioBusiness is enabled only for that type.
    ''' </summary>
    Private Sub radioBusiness_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioBusiness.CheckedChanged
        If mbFormLoaded Then
            If radioBusiness.Checked Then
                SaveLayout()
                menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness
                mblnWasOpened = False
                clsSortKey = Nothing
                htCol = Nothing
                LinkGrid()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts the caret in the description box when the description tab is chosen.
    ''' </summary>
    Private Sub uitabFileDesc_SelectedTabChanged(sender As System.Object, e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabFileDesc.SelectedTabChanged
        If uitabDesc.Selected Then
            txtDescription.Focus()
        End If
    End Sub

End Class
