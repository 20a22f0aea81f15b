' Edits one Irish census document (1901 or 1911) and the people linked to it. ShowModal loads or
' inserts the document record, fills the controls, loads the link grid and then blocks in
' ShowDialog. In add mode the record is written to the database before the user sees the form, so
' Form_Closing deletes it again if the user discards or never changes it. FormDataGet copies the
' controls into the shared mudtCensus record, and DataManage writes it, gated by mblnValueChange.
' The link and unlink handlers call CBLCensus and then rebuild the grid through LinkGrid, whose
' column layout is kept in ghtSettings by SaveLayout and LoadLayout.
Option Explicit On
Option Strict Off

Imports System.ComponentModel
Imports Clooz.CBLCommon
Imports System.IO

''' <summary>
''' Implements IEsourceHoster, so OpenSource can be called to pick or edit a source and then refresh
''' the Source combo.
''' </summary>
Public Class frmIrishCensus
    Implements IEsourceHoster

#Region "Class scope vars"

    'in/out: ID of document. If set to -1, then new document will be created. If set to any >-1 value, function operates with this value as with ID of existing Survey.
    Private mintDocumentID As Integer
    'local variable to hold property value (off form-level)
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    ''' <summary>
    ''' The census record this form edits. FormDataGet overwrites its fields from the controls and
    ''' returns it, and DataManage receives it ByRef, so the ID assigned on insert lands back here.
    ''' </summary>
    Private mudtCensus As CBLDoc.Document
    'this property must be set to True in code to let parent form know that form has been changed
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Census data-access object shared by LinkGrid and btnNew; the other handlers create their own
    ''' CBLCensus.
    ''' </summary>
    Private mclsCensus As New CBLCensus
    Private mdsLinkToBusiness As New DataSet
    ''' <summary>
    ''' People rows from the last LinkGrid call; UpdateVitals passes this set to CSyncExport, so it
    ''' reflects the grid as last loaded.
    ''' </summary>
    Private mdsLinkToPeople As New DataSet
    ''' <summary>
    ''' Set by the People and Business radio buttons when the grid mode changes.
    ''' </summary>
    Private menmGridMode As CBLLink.LinkTypeEnum = CBLLink.LinkTypeEnum.ltDocumentToPeople
    ''' <summary>
    ''' Caption suffix such as " - 1901", appended to the form title by ControlsInit.
    ''' </summary>
    Private mstrYear As String
    ''' <summary>
    ''' Stays False until ShowModal has finished setting up, so the radio button handlers ignore
    ''' CheckedChanged events raised during initialisation.
    ''' </summary>
    Private mbFormLoaded As Boolean = False
    ''' <summary>
    ''' Which census the form serves; it picks the fixed census date, the caption suffix, the detail
    ''' form and the census type passed to every CBLCensus call.
    ''' </summary>
    Private menmIRCensusType As CBLDoc.DocTypeEnum
    ''' <summary>
    ''' Together with mintPrevDetailId, remembers whether and for which link a detail form was last
    ''' opened; grdLink_DoubleClick and btnNew use them to decide whether to hand the previous link
    ''' ID to the next detail form. mblnWasOpened is cleared when the grid mode changes, and
    ''' mintPrevDetailId goes back to -1 when that link is removed.
    ''' </summary>
    Private mblnWasOpened As Boolean
    ''' <summary>
    ''' -1 means no link has had its detail form opened yet.
    ''' </summary>
    Private mintPrevDetailId As Integer = -1
    Private mclsDict As New CBLDictionary

#End Region
#Region "Shared/common vars"

    ''' <summary>
    ''' Dictionary tables bound to the County, City and Source combos by ControlsInit; mdsSource is
    ''' reloaded by OpenSource after a source is picked or edited.
    ''' </summary>
    Public mdsCounty As New DataSet
    Public mdsCity As New DataSet
    Public mdsSource As New DataSet

#End Region

#Region "Grid sort vars"

    ''' <summary>
    ''' Sort state for the link grid; the radio button handlers reset clsSortKey and htCol to
    ''' Nothing when the grid mode changes.
    ''' </summary>
    Private clsSortKey As Janus.Windows.GridEX.GridEXSortKey
    Private enmSortOrder As Janus.Windows.GridEX.SortOrder
    Private intColIndex As Integer
    Private htCol As Hashtable

#End Region

#Region "Form show"

    ''' <summary>
    ''' Entry point: atAdd creates a new record, atUpdate loads DocumentID, and atDelete returns
    ''' without showing the form. IRCensus must be dtIR1901Census or dtIR1911Census for the dates,
    ''' caption and detail forms to be set.
    ''' </summary>
    Public Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, Optional ByVal IRCensus As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, _
        Optional ByVal DocumentID As Integer = -1, Optional ByVal Year As String = "")

        ' These three must be set before ControlsInit and FormDataGet run, as both read the census
        ' type and the document ID.
        mintDocumentID = DocumentID
        menmIRCensusType = IRCensus
        menmActionType = ActionType


        'generic function to handle Enter/Esc on all combos
        MComboFly.AddHandlerToComboEditBox(Me, True)

        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                ' Add path: the controls are still empty after ControlsInit, so FormDataGet builds
                ' a record with zero county, city and source IDs and the fixed census date;
                ' DataManage then inserts it at once under a new ID. This gives mudtCensus.ID a
                ' real value that TemplateHandle and later link calls can attach people to.
                ControlsInit()
                mudtCensus = FormDataGet()
                'adding new doc, set change flag
                mblnValueChange = True

                ' Runs with mblnValueChange True, so the atAdd branch of DataManage does insert;
                ' afterwards mudtCensus.ID and mintDocumentID hold the new ID.
                DataManage(ActionType, mudtCensus)
                Select Case mudtCensus.DocumentTypeID
                    Case CBLDoc.DocTypeEnum.dtIR1901Census
                        lblDate.Text = "31 March 1901"

                    Case CBLDoc.DocTypeEnum.dtIR1911Census
                        lblDate.Text = "2 April 1911"
                End Select
                DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, picImage, mudtCensus.File)
                ' Must follow DataManage: the template's people are linked to mudtCensus.ID, which
                ' is only assigned by the insert.
                TemplateHandle()
                'fill grid
                LinkGrid()

            Case frmMain.enmActionTypes.atUpdate
                Dim clsDir As New CBLDoc
                ' Loaded with the dtDirectory type code and the given ID; the census type used by
                ' the form comes from IRCensus, not from the loaded record.
                mudtCensus = clsDir.DocumentGet(CBLDoc.DocTypeEnum.dtDirectory, DocumentID)
                ' Only picture files are kept on the record; any other type is blanked so the
                ' image view and FormDataGet start from an empty file.
                If mudtCensus.FileType <> "Picture" Then
                    mudtCensus.File = ""
                    mudtCensus.FileType = ""
                End If

                ControlsInit()
                LinkGrid()
                DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, picImage, mudtCensus.File)
                ' Filling comes after ControlsInit has bound the combos, so SelectedValue can
                ' match the stored county, city and source IDs.
                FormDataFill(mudtCensus)
                'value changed, set change flag
                mblnValueChange = False

            Case frmMain.enmActionTypes.atDelete
                Exit Sub
        End Select


        'modal result
        Me.CurrentActionType = ActionType
        ' Overrides whatever flag the branches above set: with a template active the form counts
        ' as changed, otherwise as unchanged. In add mode an unchanged form at closing makes
        ' Form_Closing delete the record inserted above.
        If gblnUseTemplate Then mblnValueChange = True Else mblnValueChange = False

        ' Set just before ShowDialog so radio button events raised during setup are ignored.
        mbFormLoaded = True

        ' Blocks until the form closes; everything the user does afterwards happens in the event
        ' handlers below.
        ShowDialog()

    End Sub

#End Region

    ''' <summary>
    ''' Reloads the people links for this census document and rebinds grdLink. LoadLayout first
    ''' restores the saved layout or clears it; when none was restored, CurrentLayout is Nothing and
    ''' the columns, headers, Details check box and default sort are built here. Every link, unlink
    ''' and detail handler calls this afterwards to show the new state.
    ''' </summary>
    Private Sub LinkGrid()
        LoadLayout()

        ' Requests the "People" link set for the current census type and document ID.
        mdsLinkToPeople = mclsCensus.CensusLinkDataGet(menmIRCensusType, mintDocumentID, "People")
        If mdsLinkToPeople.Tables.Count > 0 Then
            With grdLink
                .SetDataBinding(mdsLinkToPeople, mdsLinkToPeople.Tables(0).TableName)
                If .CurrentLayout Is Nothing Then
                    .RetrieveStructure()
                    ' Only the listed columns stay visible; the second call renames them in the
                    ' same order, so "Birth/Baptism Date" shows as "Birth Date" and "PersonID" as
                    ' "ID".
                    MCommon.GridColumnsVisibilitySet(grdLink, "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                    MCommon.GridColumnsHeaderSubstitute(grdLink, "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", _
                        "ID,Alt. ID,Page,Line,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                    ' Details is stored as 0 or 1; grdLink_DoubleClick reads it to tell whether
                    ' detail data already exists for a link.
                    .RootTable.Columns("Details").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1
                    MCommon.SetPeopleGridColumnWidth(grdLink, True, 2, "Line")
                    ' Default order is Page, then Line, then Surname, then Given Name, ascending;
                    ' a restored layout keeps its own order instead.
                    MCommon.SortGridByColumn(grdLink, "Page,Line,Surname,Given Name", Janus.Windows.GridEX.SortOrder.Ascending)
                End If

                ' Drops the first selection left by the binding, so no row starts selected;
                ' handlers that want a row selected reselect it after calling LinkGrid.
                If .SelectedItems.Count <> 0 Then .SelectedItems.Remove(.SelectedItems(0))

            End With
        End If

    End Sub

#Region "Picture load/save ops"

    ''' <summary>
    ''' Loads the image and widens picImage so the stretched picture keeps its aspect ratio at the
    ''' box's current height. Example: a 2000 by 1000 image in a box 250 high gives scale 4 and a
    ''' box width of 500. Any failure, including an unreadable file, is reported in a message box
    ''' naming the file.
    ''' </summary>
    Private Sub PictureShow(ByVal FilePath As String)
        Try
            Dim NewImage As Image = Image.FromFile(FilePath)
            Dim scale As Decimal = NewImage.Height / picImage.Height
            picImage.SizeMode = PictureBoxSizeMode.StretchImage
            picImage.Width = NewImage.Width / scale
            picImage.Image = NewImage
        Catch MyErr As Exception
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & _
                MyErr.TargetSite.ReflectedType.Name & "." & MyErr.TargetSite.Name & _
                Chr(13) & Chr(10) & "Description: " & "Can't open image file " & _
                FilePath, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

#End Region

#Region "Buttons onClick"

    ''' <summary>
    ''' Clears link settings and closes; Form_Closing then decides whether to prompt, save or
    ''' delete.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        MCommon.ClearLinkSettings()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save and close. After the optional Personal File # checks it switches the action type to
    ''' atUpdate before saving, so Form_Closing sees an update with no pending changes and closes
    ''' without prompting or deleting a new record.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim ActionTypeTemp As frmMain.enmActionTypes = menmActionType
        Try
            If menmActionType <> frmMain.enmActionTypes.atDelete Then
                Dim rv As DialogResult
                ' A missing settings key reads as Nothing, which CBool turns into False, so the
                ' warning is skipped.
                If CBool(MSettings.ghtSettings("Warn for missing PFN")) Then
                    If Me.txtPersonalFileID.Text = "" Then
                        rv = MessageBox.Show("Warning:  You have not entered a Personal File #." & Chr(13) & Chr(10) & "Do you want to save the record without any value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                        ' 7 is DialogResult.No; answering No leaves the form open without saving.
                        If rv = 7 Then Exit Sub
                    End If
                End If
                If CBool(MSettings.ghtSettings("Warn for dupl PFN")) Then
                    Dim dup As Integer = 0
                    If Me.menmActionType = frmMain.enmActionTypes.atUpdate Then dup = 1
                    Dim clsDoc As New CBLDoc
                    ' GetPFNCount receives both the typed Personal File # and the value stored on
                    ' the record; any count above zero raises the duplicate warning.
                    Dim intCtr As Integer = clsDoc.GetPFNCount(Me.txtPersonalFileID.Text.Trim, mudtCensus.PersonalFileID)
                    If intCtr > 0 Then
                        rv = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & Chr(13) & Chr(10) & "Do you want to save the record with the duplicate value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                        If rv = 7 Then Exit Sub
                    End If
                End If
                ' Persists the grid layout under the shared settings key before the record is
                ' saved.
                SaveLayout()
                ' Switching to atUpdate matters for new records too: the insert already happened
                ' in ShowModal, so from here the record is updated, and Form_Closing will not take
                ' the atAdd branch that deletes it.
                menmActionType = frmMain.enmActionTypes.atUpdate
                ' FormDataGet runs before DataManage checks mblnValueChange, so a changed
                ' preferred image raises the flag in time for this save; with the flag False
                ' nothing is written.
                DataManage(menmActionType, FormDataGet())
                ' Follows the save; UpdateVitals reads mudtCensus, which FormDataGet has just
                ' refreshed.
                UpdateVitals()
                ' Both flags are cleared so Form_Closing, which ORs them together, finds nothing
                ' unsaved.
                mblnValueChange = False
                Me.DigitalFilesView.ValueChange = False
                Me.Close()
            End If
        Catch exAccess As System.Data.OleDb.OleDbException
            ' Database errors and any other error are only reported; the form stays open and the
            ' failed step is not retried.
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & _
                      exAccess.TargetSite.ReflectedType.Name & "." & exAccess.TargetSite.Name & _
                      Chr(13) & Chr(10) & "Description: " & exAccess.Message, MsgBoxStyle.Critical, "Error")
            Exit Sub
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & _
                    ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                    Chr(13) & Chr(10) & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Writes the record for the given action. Add and update are skipped while mblnValueChange is
    ''' False; delete always runs. On add the new ID is one more than the current maximum document
    ''' ID, for example 57 gives 58, and it is stored in mintDocumentID, the record and
    ''' gintLastAddedRecordID. Directory is ByRef, so the caller's record receives the ID.
    ''' </summary>
    Private Sub DataManage(ByVal ActionType As frmMain.enmActionTypes, ByRef Directory As CBLDoc.Document)
        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    Dim clsDoc As New CBLDoc
                    mintDocumentID = clsDoc.MaxDocIDGet() + 1
                    Directory.ID = mintDocumentID
                    clsDoc.DocumentManage(frmMain.enmActionTypes.atAdd, Directory)
                    gintLastAddedRecordID = mintDocumentID
                End If
            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    Dim clsDoc As New CBLDoc
                    clsDoc.DocumentManage(frmMain.enmActionTypes.atUpdate, Directory)
                End If
            Case frmMain.enmActionTypes.atDelete
                Dim clsDir As New CBLDoc
                clsDir.DocumentManage(frmMain.enmActionTypes.atDelete, Directory)
        End Select

    End Sub

#End Region

#Region "New data operations"

    ''' <summary>
    ''' Clears the controls, caps text lengths at 100, binds the County, City and Source combos to
    ''' fresh dictionary data and appends the census year to the caption. It runs before any data is
    ''' filled, since FormDataFill and TemplateHandle set SelectedValue on these combos.
    ''' </summary>
    Private Sub ControlsInit()

        MCommon.FormDataClear(Me)

        txtPersonalFileID.MaxLength = 100
        cboCounty.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100

        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)

        MCommon.ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
        MCommon.ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")

        ' For any other census type mstrYear keeps its earlier value, which is Nothing on first
        ' use and adds no suffix.
        Select Case menmIRCensusType
            Case CBLDoc.DocTypeEnum.dtIR1901Census
                mstrYear = " - 1901"
            Case CBLDoc.DocTypeEnum.dtIR1911Census
                mstrYear = " - 1911"
        End Select
        Me.Text = Me.Text & mstrYear
    End Sub

    ''' <summary>
    ''' Copies the controls into mudtCensus and returns that same record, so the field and the
    ''' caller's copy hold the same values. An empty combo text stores 0 rather than a
    ''' SelectedValue. Year, day and month are fixed by census type: 1901 gives 31/3, 1911 gives
    ''' 2/4, and any other type leaves them as they were.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Document
        'generate object from form data
        mudtCensus.ID = mintDocumentID
        mudtCensus.PersonalFileID = txtPersonalFileID.Text
        mudtCensus.Description = txtDescription.Text
        mudtCensus.CountyID = IIf(cboCounty.Text.Length = 0, 0, cboCounty.SelectedValue)
        mudtCensus.CityID = IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue)
        mudtCensus.TitleID = IIf(cboSource.Text.Length = 0, 0, cboSource.SelectedValue)

        Select Case menmIRCensusType
            Case CBLDoc.DocTypeEnum.dtIR1901Census
                mudtCensus.Year = "1901"
                mudtCensus.Day = "31"
                mudtCensus.Month = "3"
            Case CBLDoc.DocTypeEnum.dtIR1911Census
                mudtCensus.Year = "1911"
                mudtCensus.Day = "2"
                mudtCensus.Month = "4"
        End Select

        mudtCensus.CountryID = 2
        mudtCensus.DocumentTypeID = menmIRCensusType
        ' A different preferred image marks the form as changed, so choosing a file alone is
        ' enough to make DataManage save.
        If mudtCensus.File <> DigitalFilesView.PreferredImage Then mblnValueChange = True
        mudtCensus.File = DigitalFilesView.PreferredImage
        ' FileType only becomes "Picture" here; an empty file leaves the existing FileType as it
        ' is.
        If Not String.IsNullOrEmpty(mudtCensus.File) Then
            mudtCensus.FileType = "Picture"
        End If

        Try
            ' The thumbnail is rebuilt only when the file exists on disk; a failure shows a
            ' message, but the record is still returned and keeps its previous thumbnail.
            If mudtCensus.FileType = "Picture" And System.IO.File.Exists(mudtCensus.File) Then
                mudtCensus.Thumbnail = cDBImage.CreateThumbnailBytes(mudtCensus.File, 100)
            End If
        Catch ex As Exception
            MsgBox("Image file '" & mudtCensus.File & "' is inaccessible or wrong format.")
        End Try

        ' Every call stamps today's date and the current user, even when nothing else changed.
        mudtCensus.UpdateDate = Now.Date
        mudtCensus.UpdatedBy = gstrUserName
        Return mudtCensus
    End Function

#End Region

#Region "Existing data operations"

    ''' <summary>
    ''' Copies a loaded record into the controls. IDs of 0 mean no selection and become Nothing, so
    ''' the combos show blank rather than looking for a 0 key. The last-updated line is shown only
    ''' when the record carries an UpdatedBy name.
    ''' </summary>
    Private Sub FormDataFill(ByVal Directory As CBLDoc.Document)
        With Directory
            'fills GUI from data
            txtPersonalFileID.Text = .PersonalFileID
            txtDescription.Text = .Description
            cboCounty.SelectedValue = IIf(.CountyID = 0, Nothing, .CountyID)
            cboCity.SelectedValue = IIf(.CityID = 0, Nothing, .CityID)
            cboSource.SelectedValue = IIf(.TitleID = 0, Nothing, .TitleID)

            Select Case Directory.DocumentTypeID
                Case CBLDoc.DocTypeEnum.dtIR1901Census
                    lblDate.Text = "31 March 1901"

                Case CBLDoc.DocTypeEnum.dtIR1911Census
                    lblDate.Text = "2 April 1911"
            End Select

            If .UpdatedBy.Length > 0 Then
                lblUpdated.Text = "Last Updated By: " & .UpdatedBy & " " & .UpdateDate
            End If

        End With

    End Sub

    ''' <summary>
    ''' Used by btnDelete after the record is removed, so the form shows no stale data while
    ''' closing.
    ''' </summary>
    Public Sub FormDataClear()
        MCommon.FormDataClear(Me)

        'this is required to refresh possible changes in other forms
        Me.picImage.Image = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' Setting the action type also sets the form's state: add and update enable the controls,
    ''' delete disables them all but leaves Cancel enabled, and add and delete blank the
    ''' last-updated label.
    ''' </summary>
    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            Return Me.menmActionType
        End Get
        Set(ByVal Value As frmMain.enmActionTypes)
            Select Case Value
                Case frmMain.enmActionTypes.atAdd
                    menmActionType = frmMain.enmActionTypes.atAdd
                    Me.FormControlsEnabled = True
                    lblUpdated.Text = ""

                Case frmMain.enmActionTypes.atUpdate
                    menmActionType = frmMain.enmActionTypes.atUpdate
                    Me.FormControlsEnabled = True

                Case frmMain.enmActionTypes.atDelete
                    menmActionType = frmMain.enmActionTypes.atDelete
                    Me.FormControlsEnabled = False
                    btnCancel.Enabled = True
                    lblUpdated.Text = ""

            End Select
        End Set
    End Property

    ''' <summary>
    ''' The setter walks only the form's direct Controls collection; controls inside containers
    ''' follow their container's Enabled state, as WinForms does.
    ''' </summary>
    Private Property FormControlsEnabled() As Boolean
        Get

        End Get
        Set(ByVal Value As Boolean)
            Dim Ctrl As New Control
            For Each Ctrl In Me.Controls
                Ctrl.Enabled = Value
            Next
        End Set
    End Property

    ''' <summary>
    ''' Deletes the record after confirmation. The flag is cleared and the action set to atDelete
    ''' before Close, so Form_Closing matches none of its save or discard branches and closes
    ''' without prompting.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MsgBox("You are about to delete this census record and all linked records. Continue?", MsgBoxStyle.YesNo, "Delete?") = MsgBoxResult.Yes Then
                ' The digital file list is cleared before the record is deleted.
                DigitalFilesView.ClearList()
                DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                mblnValueChange = False
                FormDataClear()
                CurrentActionType = frmMain.enmActionTypes.atDelete
                Me.Close()
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & _
                       ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                       Chr(13) & Chr(10) & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
       End Try


    End Sub

    ''' <summary>
    ''' Lets the user pick people from the people-link view and links each to this document. frmLink
    ''' returns the chosen IDs as a comma-separated string, for example "12,40" links persons 12 and
    ''' 40; the grid is then reloaded and the row for the first chosen person is selected.
    ''' </summary>
    Private Sub btnLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLink.Click
        Try
            Dim frmDlg As New frmLink
            Dim dsLink As New DataSet
            Dim clsComm As New CBLCommon
            Dim clsCens As New CBLCensus
            Dim intRetval As Integer
            Dim arstrLids() As String
            Dim strLinkid As String

            dsLink = clsComm.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing)


            frmDlg.ShowModal(dsLink, "", "", "People")
            If frmDlg.LinkIDs.Length > 0 Then
                arstrLids = frmDlg.LinkIDs.Split(",")
                For Each strLinkid In arstrLids
                    ' CInt throws on a non-numeric entry, which the catch reports; links already
                    ' made in this loop remain.
                    intRetval = clsCens.CensusLink(menmIRCensusType, mudtCensus.ID, CInt(strLinkid), "People", -1)
                Next
            End If

            LinkGrid()
            If frmDlg.LinkIDs.Length > 0 Then
                Dim GridRow As Janus.Windows.GridEX.GridEXRow
                For Each GridRow In grdLink.GetRows
                    ' Matches on PersonID, so if that person appears on several rows the first one
                    ' found is selected.
                    If GridRow.Cells("PersonID").Value = arstrLids(0) Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(GridRow.Position)
                        grdLink.Row = GridRow.Position
                        Exit For
                    End If
                Next
                grdLink.Select()
            End If

            ' Releases the dialog and dataset and forces a garbage collection before returning.
            frmDlg.Dispose()
            frmDlg = Nothing
            dsLink.Dispose()
            dsLink = Nothing
            clsCens = Nothing
            clsComm = Nothing
            System.GC.Collect()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & _
                      ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                       Chr(13) & Chr(10) & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try


    End Sub

    ''' <summary>
    ''' Removes the link on the grid's current row, keyed by the link's own ID column rather than
    ''' the person ID. If that link was the one last opened in a detail form, mintPrevDetailId is
    ''' reset to -1 so it is not passed on as the previous detail.
    ''' </summary>
    Private Sub btnUnLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUnlink.Click
        Try
            Dim clsComm As New CBLCommon
            Dim clsCens As New CBLCensus
            Dim dsLink As New DataSet
            Dim intLinkID As Integer
            Dim intProgress As Integer

            ' Without a selection nothing is unlinked.
            If grdLink.SelectedItems.Count = 0 Then Exit Sub
            'GET PRIMARY KEY
            intLinkID = CInt(grdLink.GetRow.Cells("ID").Value)
            If mintPrevDetailId = intLinkID Then mintPrevDetailId = -1
            intProgress = clsCens.CensusUnLink(menmIRCensusType, intLinkID)
            LinkGrid()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & _
                       ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                       Chr(13) & Chr(10) & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        End Try
    End Sub

    ''' <summary>
    ''' Opens the 1901 or 1911 detail form for the current link row, from a double-click or the Edit
    ''' menu item. When the row's Details flag is 0, the link differs from the last one opened and a
    ''' detail form was opened before, MCommon.FillDetails decides whether the previous link ID is
    ''' passed along; otherwise -1 is passed. Afterwards the grid is reloaded and the cursor row is
    ''' restored.
    ''' </summary>
    Private Sub grdLink_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLink.DoubleClick, ToolStripMenuItemEdit.Click
        Dim intDetailedViewPrevId As Integer = -1
        Dim blnOpenDetailView As Boolean = False
        If grdLink.RowCount > 0 And Not grdLink.GetRow Is Nothing Then
            Dim intLinkId As Integer = grdLink.GetRow.Cells("ID").Value
            Dim intPrevPos As Integer = grdLink.Row
            ' Caption for the detail form: given name, a space, then surname.
            Dim strName As String = grdLink.GetRow.Cells("Given Name").Value & Space(1) & grdLink.GetRow.Cells("Surname").Value
            ' Details holds 0 or 1; 0 means no detail data yet, and only then is the previous-link
            ' handling considered.
            blnOpenDetailView = Not CBool(grdLink.GetRow.Cells("Details").Value)

            If blnOpenDetailView Then
                If intLinkId <> mintPrevDetailId Then
                    If mblnWasOpened Then
                        If MCommon.FillDetails() Then
                            intDetailedViewPrevId = mintPrevDetailId
                        End If
                    End If
                End If
            End If

            Select Case menmIRCensusType
                Case CBLDoc.DocTypeEnum.dtIR1901Census
                    Dim frmIR1901IrelandDetail As New frm1901IrelandDetail
                    frmIR1901IrelandDetail.Text = strName
                    frmIR1901IrelandDetail.ShowModal(Me, intLinkId, intDetailedViewPrevId)

                Case CBLDoc.DocTypeEnum.dtIR1911Census
                    Dim frmIR1911IrelandDetail As New frm1911IrelandDetail
                    frmIR1911IrelandDetail.Text = strName
                    frmIR1911IrelandDetail.ShowModal(Me, intLinkId, intDetailedViewPrevId)
            End Select

            ' Remembered for the next open, whatever the detail form's result.
            mblnWasOpened = True
            mintPrevDetailId = intLinkId

            LinkGrid()
            ' The row is restored by its old position, not by link ID.
            grdLink.Row = intPrevPos
        End If
    End Sub

#Region "Closing checks"

    ''' <summary>
    ''' Runs on every close, including those started by the Exit, Delete and Cancel buttons, and
    ''' acts by action type. Update with changes: ask to save, repeat the Personal File # checks (No
    ''' cancels the close), then save. Add with changes: ask to discard; Yes deletes the record
    ''' inserted in ShowModal, No cancels. Add without changes: the inserted record is deleted
    ''' without asking.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Dim rv As DialogResult
        Try
            ' Changes made in the digital files view count as unsaved changes too.
            mblnValueChange = mblnValueChange Or DigitalFilesView.ValueChange
            If menmActionType = frmMain.enmActionTypes.atUpdate Then
                If mblnValueChange Then
                    If MsgBox("You have got unsaved data in the form." & Chr(13) & Chr(10) & "Would you like to save data?", MsgBoxStyle.YesNo, "Unsaved Data") = MsgBoxResult.Yes Then

                        If CBool(MSettings.ghtSettings("Warn for missing PFN")) Then
                            If Me.txtPersonalFileID.Text = "" Then
                                rv = MessageBox.Show("Warning:  You have not entered a Personal File #." & Chr(13) & Chr(10) & "Do you want to save the record without any value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                If rv = 7 Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                        If CBool(MSettings.ghtSettings("Warn for dupl PFN")) Then
                            Dim clsDoc As New CBLDoc
                            Dim intCtr As Integer = clsDoc.GetPFNCount(Me.txtPersonalFileID.Text.Trim, mudtCensus.PersonalFileID)
                            If intCtr > 0 Then
                                rv = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & Chr(13) & Chr(10) & "Do you want to save the record with the duplicate value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                If rv = 7 Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                        ' Saves the same way btnExit does, without switching the action type since
                        ' the form is closing.
                        SaveLayout()
                        DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet())
                        UpdateVitals()
                    End If
                End If
                'discard
            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange Then
                If MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                    DigitalFilesView.ClearList()
                    DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                Else
                    e.Cancel = True
                End If
            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And Not mblnValueChange Then
                ' An add that was never changed leaves no record behind.
                DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
            End If

            ' The combo handlers added in ShowModal are removed only when the form really closes;
            ' a cancelled close keeps them.
            If e.Cancel = False Then MComboFly.AddHandlerToComboEditBox(Me, False)
        Catch exAccess As System.Data.OleDb.OleDbException
            ' On an error the message is shown and the close goes ahead unless Cancel was already
            ' set; the combo handlers are not removed on this path.
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & _
                      exAccess.TargetSite.ReflectedType.Name & "." & exAccess.TargetSite.Name & _
                      Chr(13) & Chr(10) & "Description: " & exAccess.Message, MsgBoxStyle.Critical, "Error")

            Exit Sub
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & _
                       ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                       Chr(13) & Chr(10) & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try

    End Sub

#End Region

    Private Sub btnSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSource.Click
        ' -1 opens the source browser rather than a specific source.
        OpenSource(-1)
    End Sub

    ' Gets confirmation from the template module if the user wants this information when creating
    ' a new record. If so this code grabs the stored information and sets the appropriate form
    ' fields. This overrides existing values on those fields.
    Private Sub TemplateHandle()
        ' Template people are linked to mudtCensus.ID, so this must run after ShowModal has
        ' inserted the record.
        If gblnUseTemplate Then
            DigitalFilesView.InsertCollection(gcollectTemplateDigitalFiles)
            ' Set the first row of fields.
            txtPersonalFileID.Text = gstrTemplatePersonalFileID
            cboSource.SelectedValue = IIf(gintTemplateSourceID = 0, Nothing, gintTemplateSourceID)
            ' We need to test if the array is equal to Nothing before we try to process the array.
            Dim clsCens As New CBLCensus
            Dim intLinkID As Integer
            If Not gaintTemplateLinkedPeople Is Nothing Then
                For Each intPersonID As Integer In gaintTemplateLinkedPeople
                    intLinkID = clsCens.CensusLink(menmIRCensusType, mudtCensus.ID, intPersonID, "People", -1)
                Next
            End If
        End If
        ' The flag is set whether or not a template was used; ShowModal resets it afterwards from
        ' gblnUseTemplate.
        mblnValueChange = True
    End Sub

    ''' <summary>
    ''' Saves pending changes before showing the report so the report reads the current data.
    ''' Switching to atUpdate also stops Form_Closing from deleting a newly added record, since it
    ''' is now treated as saved.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            'check for new title
            If mblnValueChange Then menmActionType = frmMain.enmActionTypes.atUpdate
            If mblnValueChange Then DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet())
            mblnValueChange = False

            Me.Cursor = Cursors.WaitCursor
            Dim frmRepVw As New frmReportView
            ' The report covers this document and census type, with the Person report type.
            frmRepVw.ShowCensusReport(mudtCensus.ID, mudtCensus.DocumentTypeID, "", frmReportView.ReportTypeEnum.Person)
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            ' The cursor is restored on the error path as well as after the report.
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & _
                       ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                       Chr(13) & Chr(10) & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Creates a blank person, links it to this document and opens the detail form with a name
    ''' required. OK copies the entered surname and given name back to the person; any other result
    ''' unlinks and deletes the person, so a cancelled add leaves nothing behind. The new link row
    ''' is then selected in the reloaded grid.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click, ToolStripMenuItemNew.Click
        Try
            Dim clsComm As New CBLCommon
            Dim clsLink As New CBLLink
            Dim clsPeopl As New CBLPeople
            Dim clsBuss As New CBLBusiness
            Dim intLinkRetval As Integer
            Dim rcPerson As CBLPeople.Person
            Dim strName As String
            Dim intLinkID As Integer
            Dim intDetailedViewPrevId As Integer = -1


            rcPerson.Surname = ""
            rcPerson.Given = ""
            rcPerson.Prefix = ""
            rcPerson.Suffix = ""
            rcPerson.AltSurnames = ""
            rcPerson.MarriedNames = ""
            rcPerson.BirthYear = ""
            rcPerson.MarriageYear = ""
            rcPerson.DeathYear = ""
            rcPerson.SortBirth = ""
            rcPerson.SortDeath = ""
            rcPerson.SortMarriage = ""
            rcPerson.Remarks = ""
            ' The new person ID is one more than the current maximum, for example 310 gives 311,
            ' stored as text.
            rcPerson.PersonID = (clsPeopl.MaxIDGet() + 1).ToString
            rcPerson.UpdateDate = Now.Date
            rcPerson.UpdatedBy = gstrUserName
            clsPeopl.PersonAdd(rcPerson)
            ' intLinkID goes in as 0; afterwards the code uses it as the new link's ID, both for
            ' the detail form and to find the grid row.
            intLinkRetval = mclsCensus.CensusLink(menmIRCensusType, mudtCensus.ID, rcPerson.PersonID, "People", intLinkID)
            strName = "New Person (Census)"

            ' Same previous-detail handling as grdLink_DoubleClick, without the Details check
            ' since the link is new.
            If intLinkID <> mintPrevDetailId Then
                If mblnWasOpened Then
                    If MCommon.FillDetails() Then
                        intDetailedViewPrevId = mintPrevDetailId
                    End If
                End If
            End If

            Select Case menmIRCensusType
                Case CBLDoc.DocTypeEnum.dtIR1901Census
                    Dim frm1901ID As New frm1901IrelandDetail
                    frm1901ID.Text = strName
                    ' RequireName is set only for the duration of this ShowModal and reset
                    ' afterwards.
                    frm1901ID.RequireName = True
                    frm1901ID.ShowModal(Me, intLinkID, intDetailedViewPrevId)
                    frm1901ID.RequireName = False
                    If frm1901ID.DialogResult = Windows.Forms.DialogResult.OK Then
                        rcPerson.Surname = frm1901ID.DetailData.Surname
                        rcPerson.Given = frm1901ID.DetailData.GivenName
                        clsPeopl.PersonUpdate(rcPerson)
                        mblnWasOpened = True
                        mintPrevDetailId = intLinkID
                    Else
                        intLinkRetval = mclsCensus.CensusUnLink(menmIRCensusType, intLinkID)
                        clsPeopl.PersonDelete(rcPerson.PersonID.ToString)
                    End If


                Case CBLDoc.DocTypeEnum.dtIR1911Census
                    Dim frm1911ID As New frm1911IrelandDetail
                    frm1911ID.Text = strName
                    frm1911ID.RequireName = True
                    frm1911ID.ShowModal(Me, intLinkID, intDetailedViewPrevId)
                    frm1911ID.RequireName = False
                    If frm1911ID.DialogResult = Windows.Forms.DialogResult.OK Then
                        rcPerson.Surname = frm1911ID.DetailData.Surname
                        rcPerson.Given = frm1911ID.DetailData.GivenName
                        clsPeopl.PersonUpdate(rcPerson)
                        mblnWasOpened = True
                        mintPrevDetailId = intLinkID
                    Else
                        intLinkRetval = mclsCensus.CensusUnLink(menmIRCensusType, intLinkID)
                        clsPeopl.PersonDelete(rcPerson.PersonID.ToString)
                    End If
            End Select

            LinkGrid()
            Dim GridRow As Janus.Windows.GridEX.GridEXRow
            For Each GridRow In grdLink.GetRows
                ' Finds the new link by its ID column; after a cancel the link is gone and no row
                ' matches.
                If GridRow.Cells("ID").Value = intLinkID Then
                    grdLink.SelectedItems.Clear()
                    grdLink.SelectedItems.Add(GridRow.Position)
                    grdLink.Row = GridRow.Position
                    Exit For
                End If
            Next
            grdLink.Select()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & _
                      ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                       Chr(13) & Chr(10) & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Ignored until ShowModal has finished. Switching mode saves the current layout, forgets the
    ''' last-opened detail link and the sort state, then reloads the grid.
    ''' </summary>
    Private Sub radioPeople_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioPeople.CheckedChanged
        If Not mbFormLoaded Then Return
        If radioPeople.Checked Then
            SaveLayout()
            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
            mblnWasOpened = False
            clsSortKey = Nothing
            htCol = Nothing
            LinkGrid()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors radioPeople_CheckedChanged with ltDocumentToBusiness as the mode.
    ''' </summary>
    Private Sub radioBusiness_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioBusiness.CheckedChanged
        If Not mbFormLoaded Then Return
        If radioBusiness.Checked Then
            SaveLayout()
            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness
            mblnWasOpened = False
            clsSortKey = Nothing
            htCol = Nothing
            LinkGrid()
        End If
    End Sub

    Private Sub frmIrishCensus_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shows the stored picture only when the record has a file of type Picture; ShowModal
        ' already blanked non-picture files on update.
        If Not String.IsNullOrEmpty(mudtCensus.File) And mudtCensus.FileType = "Picture" Then
            DigitalFilesView.PictureShow(mudtCensus.File)
        End If
    End Sub

    ''' <summary>
    ''' Hands the document and its currently loaded people links to CSyncExport.CheckVitalUpdates.
    ''' Called only after a save, from btnExit and Form_Closing.
    ''' </summary>
    Private Sub UpdateVitals()
        Dim clsSync As New CSyncExport(mintDocumentID, CSyncExport.SyncExportType.Document, menmIRCensusType, Nothing, False, True, 0)
        clsSync.CheckVitalUpdates(mdsLinkToPeople, mudtCensus)
        clsSync = Nothing
    End Sub


#Region "Grid Persistent Layout"

    ''' <summary>
    ''' Stores the grid layout, XML-encoded, under the key "LinkGrid Irish Censuses" in ghtSettings.
    ''' The old entry is removed first because Hashtable.Add throws on an existing key; only that
    ''' removal is followed by SettingsSave here, so the new entry is held in memory until settings
    ''' are next saved.
    ''' </summary>
    Private Sub SaveLayout()
        MCommon.ClearLinkSettings()
        Dim stName As String = "LinkGrid Irish Censuses"
        Dim stSettings As String = grdLink.GetLayout.LayoutString
        If MSettings.ghtSettings.ContainsKey(stName) Then
            MSettings.ghtSettings.Remove(stName)
            MSettings.SettingsSave(MSettings.ghtSettings)
        End If
        stSettings = MCommon.EncodeXMLString(stSettings)
        MSettings.ghtSettings.Add(stName, stSettings)
    End Sub

    ''' <summary>
    ''' Restores the saved layout if one exists, otherwise leaves CurrentLayout as Nothing, which
    ''' tells LinkGrid to build the columns itself. The behaviour settings at the end are applied in
    ''' both cases and override anything in the stored layout.
    ''' </summary>
    Private Sub LoadLayout()
        grdLink.CurrentLayout = Nothing
        Dim stName As String = "LinkGrid Irish Censuses"
        If stName <> "" Then
            If MSettings.ghtSettings.ContainsKey(stName) Then
                Dim stSettings As String = MSettings.ghtSettings(stName)
                ' An empty stored string counts as no layout.
                If stSettings <> "" Then
                    stSettings = MCommon.DecodeXMLString(stSettings)
                    Dim lay As New Janus.Windows.GridEX.GridEXLayout
                    lay.LayoutString = stSettings
                    grdLink.Layouts.Clear()
                    grdLink.Layouts.Add(lay)
                    grdLink.CurrentLayout = lay
                End If
            End If
        End If
        'ensures the GridEx behaves correctly even if saved state is from old Clooz version
        grdLink.CellToolTip = Janus.Windows.GridEX.CellToolTip.ClippedText
        grdLink.GroupByBoxVisible = False
        grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.AdvanceColumnReturnRow
    End Sub

#End Region
    ''' <summary>
    ''' Called with -1 to browse sources, or with a source ID to open that source's editor. Browsing
    ''' passes intSearchID to frmSources.ShowModal and refreshes the Source combo only if it comes
    ''' back above -1. For an ID, the source's document type is read with qrySourceGetByID and picks
    ''' the editor form; when that editor reports IsClosedOK, the combo is reloaded and the source
    ''' reselected.
    ''' </summary>
    Public Sub OpenSource(ByVal iID As Object) Implements IEsourceHoster.OpenSource
        Try
            Dim intSearchID As Integer = iID
            If intSearchID = -1 Then
                Dim frmDlg As New frmSources
                frmDlg.ShowModal(intSearchID)
                If intSearchID > -1 Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    MCommon.ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    cboSource.SelectedValue = intSearchID
                End If
            Else
                Dim blnRetVal As Boolean = False
                Dim lngSrcId As Long = CLng(intSearchID)

                ' Clears parameters left on the shared command by an earlier call before this
                ' query runs.
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Dim colParams As New ArrayList
                Dim sqlParam As New OleDb.OleDbParameter("SourceID", intSearchID)
                colParams.Add(sqlParam)
                Dim dsSource As DataSet = gclsDAClooz.SPExecute("qrySourceGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, colParams)
                ' An ID with no matching row raises an exception here, which the catch reports.
                Dim lngDocTypeId As Long = CLng(dsSource.Tables(0).Rows(0)("DocumentTypeID"))
                ' A stored type of 0 is mapped to dtNothing.
                If lngDocTypeId = 0 Then lngDocTypeId = Convert.ToInt64(CBLDoc.DocTypeEnum.dtNothing)
                ' Types outside dtSourcesBook to dtSourcesWebsite open no form, and blnRetVal stays False.
                Select Case lngDocTypeId
                    Case CBLDoc.DocTypeEnum.dtSourcesBook To CBLDoc.DocTypeEnum.dtSourcesWebsite
                        Select Case lngDocTypeId
                            Case CInt(CBLDoc.DocTypeEnum.dtSourcesBook)
                                Dim frmDlg As New frmSourceBook
                                frmDlg.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocTypeId), CStr(lngSrcId), 0, True)
                                blnRetVal = frmDlg.IsClosedOK

                            Case CInt(CBLDoc.DocTypeEnum.dtSourcesCertificate)
                                Dim frmDlg As New frmSourceCertificate
                                frmDlg.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocTypeId), CStr(lngSrcId), 0, True)
                                blnRetVal = frmDlg.IsClosedOK

                            Case CInt(CBLDoc.DocTypeEnum.dtSourcesDocument), 98, CInt(CBLDoc.DocTypeEnum.dtSourcesRegister)
                                Dim frmDlg As New frmSourceRegister
                                frmDlg.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocTypeId), CStr(lngSrcId), 0, True)
                                blnRetVal = frmDlg.IsClosedOK

                            Case CInt(CBLDoc.DocTypeEnum.dtSourcesJournal)
                                Dim frmDlg As New frmSourceJournal
                                frmDlg.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocTypeId), CStr(lngSrcId), 0, True)
                                blnRetVal = frmDlg.IsClosedOK

                            Case CInt(CBLDoc.DocTypeEnum.dtSourcesNewspaper)
                                Dim frmDlg As New frmSourceNewspaper
                                frmDlg.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocTypeId), CStr(lngSrcId), 0, True)
                                blnRetVal = frmDlg.IsClosedOK

                            Case CInt(CBLDoc.DocTypeEnum.dtSourcesWebsite)
                                Dim frmDlg As New frmSourceWeb
                                frmDlg.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocTypeId), CStr(lngSrcId), 0, True)
                                blnRetVal = frmDlg.IsClosedOK
                        End Select
                End Select

                ' The combo is refreshed only when an editor was shown and closed OK.
                If blnRetVal And lngSrcId > -1 Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    MCommon.ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    cboSource.SelectedValue = intSearchID
                End If

            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & _
                       ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                       Chr(13) & Chr(10) & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub uitabFileDesc_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabFileDesc.SelectedTabChanged
        ' Moves focus into the description box when its tab is selected.
        If uitabDesc.Selected Then
            txtDescription.Focus()
        End If
    End Sub

End Class
