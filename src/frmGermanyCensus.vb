' Edits one Germany census document and the people linked to it. ShowModal picks the mode. In Add
' mode it inserts a document row at once, so files and template people have an ID to link to. In
' Update mode it loads an existing row into the controls. FormDataGet copies the controls into
' mudtCensus, DataManage writes it through CBLDoc, and LinkGrid reloads the link grid from
' CBLCensus after every link, unlink, new person or detail edit. Form_Closing reads
' mblnValueChange, together with the file view's own change flag, to decide whether to save,
' discard or delete the record. The grid layout is kept in ghtSettings under one fixed key.
Imports System.IO
Imports System.Data.OleDb

Public Class frmGermanyCensus : Implements IEsourceHoster


#Region "Declarations And Constructors"
    'Private variables
    Private mintDocumentID As Integer
    ''' <summary>
    ''' Current mode. btnExit_Click and btnReport_Click switch it to atUpdate after writing, so
    ''' Form_Closing then treats a record begun in Add mode as kept rather than deleting it.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd  'Current Form Action Type
    ''' <summary>
    ''' Working copy of the document. FormDataGet overwrites its fields from the controls and
    ''' returns it, and DataManage receives it ByRef so an ID assigned on insert is written back
    ''' here.
    ''' </summary>
    Private mudtCensus As CBLDoc.Document
    ''' <summary>
    ''' Dirty flag. DataManage writes Add and Update only while it is True, and Form_Closing prompts
    ''' or deletes according to it.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mclsCensus As New CBLCensus
    Private mdsLinkToBusiness As New DataSet
    Private mdsLinkToPeople As New DataSet
    ''' <summary>
    ''' Selects whether btnNew_Click creates a person or a business. Only the radio buttons change
    ''' it. LinkGrid itself always requests the "People" links.
    ''' </summary>
    Private menmGridMode As CBLLink.LinkTypeEnum = CBLLink.LinkTypeEnum.ltDocumentToPeople

    ''' <summary>
    ''' Caption suffix set by ControlsInit. Only dtGR1819Census gives it a value.
    ''' </summary>
    Private mstrYear As String
    ''' <summary>
    ''' Set just before ShowDialog, so the radio CheckedChanged handlers ignore changes made while
    ''' the form is being set up.
    ''' </summary>
    Private mbFormLoaded As Boolean = False

    Private menmGRCensusType As CBLDoc.DocTypeEnum
    ''' <summary>
    ''' True once a detail form has been opened for a row in the current grid mode. Both radio
    ''' handlers reset it.
    ''' </summary>
    Private mblnWasOpened As Boolean
    ''' <summary>
    ''' Detail ID of the row whose detail form was opened last, or -1 for none. It is offered as the
    ''' previous detail to the next detail form, under the conditions in grdLink_DoubleClick.
    ''' </summary>
    Private mintPrevDetailId As Integer = -1

    'Dictionary data
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Dictionary datasets bound to the combos by ControlsInit. mdsSource is refreshed again by
    ''' OpenSource after a source dialog.
    ''' </summary>
    Public mdsCity As New DataSet
    Public mdsState As New DataSet
    Public mdsTownship As New DataSet
    Public mdsSource As New DataSet
    Public mdsDistrict As New DataSet
    Public mdsVillage As New DataSet

    'Grid sorting
    Private clsSortKey As Janus.Windows.GridEX.GridEXSortKey
    Private enmSortOrder As Janus.Windows.GridEX.SortOrder
    Private intColIndex As Integer
    Private htCol As Hashtable

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region "Public methods"
    ''' <summary>
    ''' Entry point. It stores the document type and ID, prepares the controls for the requested
    ''' mode and shows the form modally. Everything runs before ShowDialog, so the grid, picture and
    ''' controls are filled before the user sees the form.
    ''' </summary>
    Public Overloads Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, Optional ByVal GRCensus As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, Optional ByVal DocumentID As Integer = -1, Optional ByVal Year As String = "")
        '*********************************************************************************
        'Purpose: individual Germany Census.
        'Inputs:  DocumentID, ReadOnly, ActionType
        'Outputs: none
        '2/15/2005
        ' 08/2008 CLO-19(CLOOZ-30)
        '*********************************************************************************

        mintDocumentID = DocumentID
        ' Every CensusLink, CensusUnLink and detail form call in this form uses this type. Only
        ' dtGR1819Census opens a detail form.
        menmGRCensusType = GRCensus
        menmActionType = ActionType

        'Form setup
        MComboFly.AddHandlerToComboEditBox(Me, True)

        Select Case ActionType

            ' Add mode: build an empty document, insert it and only then attach files, template
            ' values and links, because all of them need the new ID.
            Case frmMain.enmActionTypes.atAdd                           'Add new directory
                ControlsInit()                                          'Initialize form controls
                ' ControlsInit has just cleared the controls, so this yields a document with empty
                ' fields, zero combo IDs and the fixed year and country values.
                mudtCensus = FormDataGet()                              'Get new directory data from the form
                ' DataManage inserts only while the flag is True, so it must be set before the
                ' next call.
                mblnValueChange = True                                  'Set the flag to save the data on closing
                ' Directory is passed ByRef, so the ID from MaxDocIDGet + 1 lands in both
                ' mudtCensus.ID and mintDocumentID. LinkGrid and TemplateHandle then use that new
                ' ID.
                DataManage(frmMain.enmActionTypes.atAdd, mudtCensus)    'Put new directory data to the database
                DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, Me.picImage, mudtCensus.File)

                ' Must follow the insert, because template people are linked to mudtCensus.ID.
                TemplateHandle()
                LinkGrid()

            Case frmMain.enmActionTypes.atUpdate                        'Edit directory
                Dim clsDocNew As New CBLDoc

                ' Loads the stored row for the given ID. The controls are not yet bound at this
                ' point.
                mudtCensus = clsDocNew.DocumentGet(CBLDoc.DocTypeEnum.dtDirectory, DocumentID)   'Get directory data to edit
                ' Only picture paths are kept as the document's file. Any other file reference is
                ' blanked, so Shown and FormDataGet never treat it as the preferred image.
                If mudtCensus.FileType <> "Picture" Then
                    mudtCensus.File = ""
                    mudtCensus.FileType = ""
                End If
                ' ControlsInit clears the controls and binds the combos. FormDataFill must come
                ' after it, or its values would be wiped and the SelectedValue assignments would
                ' have no data source.
                ControlsInit()
                LinkGrid()
                DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, Me.picImage, mudtCensus.File)
                FormDataFill(mudtCensus)                                        '  Put the data to the form
                ' Filling the controls counts as loading, not as a user edit.
                mblnValueChange = False                                         '  Reset the value change checking flag

            ' Delete mode is not served here: the method returns without showing the form.
            Case frmMain.enmActionTypes.atDelete                        'Delete directory
                'Not used
                Exit Sub

        End Select

        'Remember the action type
        CurrentActionType = ActionType

        ' Final dirty state. An Add with a template stays dirty, so closing asks "Discard all
        ' data". An Add without a template starts clean, so an untouched new record is deleted
        ' silently on close. This overrides the True that TemplateHandle always sets.
        If gblnUseTemplate = True AndAlso ActionType = frmMain.enmActionTypes.atAdd Then
            mblnValueChange = True
        Else
            mblnValueChange = False
        End If

        'Show this form
        mbFormLoaded = True
        ' Blocks until the form closes. All saving and cleanup happen in the button handlers and
        ' in Form_Closing.
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebinds the link grid to the current document's people links. Column setup runs only when
    ''' LoadLayout found no saved layout. When a saved layout exists, it decides the visible
    ''' columns, headers and sort.
    ''' </summary>
    Private Sub LinkGrid()
        'Link data to grid
        LoadLayout()

        ' Uses mintDocumentID, which in Add mode already holds the ID assigned by DataManage.
        mdsLinkToPeople = mclsCensus.CensusLinkDataGet(menmGRCensusType, mintDocumentID, "People")

        With grdLink

            ' If no table comes back, the grid keeps whatever it was bound to before.
            If mdsLinkToPeople.Tables.Count > 0 Then
                .SetDataBinding(mdsLinkToPeople, mdsLinkToPeople.Tables(0).TableName)
                If .CurrentLayout Is Nothing Then
                    .RetrieveStructure()

                    MCommon.GridColumnsVisibilitySet(Me.grdLink, "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                    ' Headers map to the column list by position, for example "Birth/Baptism Date"
                    ' is shown as "Birth Date" and "PersonID" as "ID".
                    MCommon.GridColumnsHeaderSubstitute(Me.grdLink, "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", "ID,Alt. ID,Page,Line,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                    ' Details holds 0 or 1. grdLink_DoubleClick reads 0 as "no detail entered yet"
                    ' for that row.
                    .RootTable.Columns("Details").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1

                    SetPeopleGridColumnWidth(Me.grdLink, True, 2, "Line")

                    ' Default order is page, then line, then surname, then given name, all
                    ' ascending.
                    MCommon.SortGridByColumn(Me.grdLink, "Page,Line,Surname,Given Name", Janus.Windows.GridEX.SortOrder.Ascending)

                End If
                ' Drops the first selected row after rebinding. Callers that need a selection,
                ' such as btnLink_Click and btnNew_Click, select a row again afterwards.
                If .SelectedItems.Count <> 0 Then
                    .SelectedItems.Remove(.SelectedItems(0))
                End If
            End If
        End With

    End Sub

#End Region

#Region "Private functions"
    ''' <summary>
    ''' Scales the picture box width so the image keeps its aspect ratio at the box's current
    ''' height. Any error, such as a missing or unreadable file, ends in a message box instead of
    ''' propagating.
    ''' </summary>
    Private Sub PictureShow(ByVal FilePath As String)
        'Purpose: Set and show a picture in Picture control, adjusting its size
        'Inputs:  picture FilePath
        'Outputs: none
        '10/18/2005

        Try
            Dim R As Decimal
            Dim objImage As Image

            objImage = Image.FromFile(FilePath)
            ' Worked example: a 2000x1500 image in a box 300 pixels high gives R = 5, so the box
            ' becomes 2000 / 5 = 400 pixels wide.
            R = objImage.Height / Me.picImage.Height
            Me.picImage.SizeMode = PictureBoxSizeMode.StretchImage
            Me.picImage.Width = objImage.Width / R
            Me.picImage.Image = objImage
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                   "Description: Can't open image file " & FilePath, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Closing raises Form_Closing, which still prompts about unsaved changes or deletes an unsaved
    ''' new record. Cancel therefore does not skip those steps.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Purpose: Close the form
        'Inputs:  none
        'Outputs: none
        ' 08/2008 CLO-19(CLOOZ-30)
        ClearLinkSettings()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save-and-close. It runs the optional Personal File # checks, writes the document as an
    ''' update, syncs vitals and closes. Answering No to a warning leaves the form open with nothing
    ''' written.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        'Purpose: Save modifications to the database and close the form
        'Inputs:  none
        'Outputs: none
        '07/28/2005
        '13-DEC-2006     2.4.4.1 >  Added a warning about missing PFN

        Dim dr As DialogResult

        With Me

            Try

                Select Case .menmActionType

                    Case frmMain.enmActionTypes.atDelete
                        'Not used

                    Case Else

                        'missing PFN
                        If CBool(ghtSettings.Item("Warn for missing PFN")) Then
                            ' Only an exactly empty text counts as missing. Text made only of
                            ' spaces passes this check.
                            If Me.txtPersonalFileID.Text = "" Then
                                dr = MessageBox.Show("Warning:  You have not entered a Personal File #." & vbCrLf & "Do you want to save the record without any value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                If dr = DialogResult.No Then
                                    Exit Sub
                                End If
                            End If
                        End If

                        'duplicate PFN
                        If CBool(ghtSettings.Item("Warn for dupl PFN")) Then

                            Dim intRes As Integer
                            Dim clsDoc As CBLDoc
                            Dim intPFNOwner As Integer = 0
                            If .menmActionType = frmMain.enmActionTypes.atUpdate Then intPFNOwner = 1

                            clsDoc = New CBLDoc()
                            ' The count compares the trimmed new value against the value currently
                            ' stored on the document. Any positive result brings up the duplicate
                            ' warning.
                            intRes = clsDoc.GetPFNCount(Me.txtPersonalFileID.Text.Trim, .mudtCensus.PersonalFileID)
                            If intRes > 0 Then
                                Dim dr1 As DialogResult
                                dr1 = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & vbCrLf & "Do you want to save the record with the duplicate value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                If dr1 = DialogResult.No Then
                                    Exit Sub
                                End If
                            End If

                        End If

                        ' Keeps the user's grid arrangement before the form goes away.
                        SaveLayout()
                        ' Even a record begun in Add mode already exists in the database, so it is
                        ' written as an update. The mode change also stops Form_Closing from
                        ' deleting it.
                        .menmActionType = CType(frmMain.enmActionTypes.atUpdate, frmMain.enmActionTypes)
                        ' FormDataGet runs first as the argument. DataManage writes only if
                        ' mblnValueChange is True at that point, and FormDataGet itself sets the
                        ' flag when the preferred image changed.
                        .DataManage(.menmActionType, .FormDataGet)
                        .UpdateVitals()
                        ' Both flags are cleared before Close, so Form_Closing finds nothing
                        ' pending and closes without prompting.
                        .mblnValueChange = False
                        ' reset changed flag
                        .DigitalFilesView.ValueChange = False
                        Me.Close()

                End Select

            Catch oleExp As OleDbException
                ' Database errors are reported and the form stays open, because Close is not
                ' reached.
                MsgBox("Project Name: CLOOZ." & vbNewLine & _
                       "Source: " & oleExp.TargetSite.ReflectedType.Name & "." & oleExp.TargetSite.Name & vbNewLine & _
                       "Description: " & oleExp.Message, MsgBoxStyle.Critical, "Error")
            Catch exp As Exception
                MsgBox("Project Name: CLOOZ." & vbNewLine & _
                       "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                       "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
            End Try

        End With
    End Sub

    ''' <summary>
    ''' Single write path for the document. Add and Update write only while mblnValueChange is True.
    ''' Delete always runs.
    ''' </summary>
    Private Sub DataManage(ByVal ActionType As frmMain.enmActionTypes, ByRef Directory As CBLDoc.Document)
        'Purpose: manage data (add, update) when the director page is being closed
        'Inputs:  none
        'Outputs: none
        '08/05/2005
        Select Case ActionType

            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange = True Then
                    Dim clsDocNew As New CBLDoc()
                    ' The new ID is one above the current maximum: with a maximum of 41, the new
                    ' record gets 42. The ID is also published in gintLastAddedRecordId.
                    mintDocumentID = clsDocNew.MaxDocIDGet() + 1
                    Directory.ID = mintDocumentID
                    clsDocNew.DocumentManage(frmMain.enmActionTypes.atAdd, Directory)
                    gintLastAddedRecordId = mintDocumentID
                End If

            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange = True Then
                    Dim clsDocNew As New CBLDoc()
                    clsDocNew.DocumentManage(frmMain.enmActionTypes.atUpdate, Directory)
                End If

            Case frmMain.enmActionTypes.atDelete
                Dim clsDocNew As New CBLDoc()
                clsDocNew.DocumentManage(frmMain.enmActionTypes.atDelete, Directory)

        End Select
    End Sub

    ''' <summary>
    ''' Clears all controls, reloads the state, source, district and village dictionaries from the
    ''' database on every call, and binds them to their combos.
    ''' </summary>
    Private Sub ControlsInit()
        'Purpose: combobox initialization (setting data source, value and display fields)
        '         and data grid initialization
        'Inputs:  none
        'Outputs: none
        '08/02/2005
        '13-DEC-2006     2.4.4.1 >  Comboboxes data was replaced by dictionaries
        '27-OCT-2006     2.4.0 >  replaced 3digit length codes with 2 digit ones

        MCommon.FormDataClear(Me)

        txtPersonalFileID.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboDistrict.TextBox.MaxLength = 100
        cboVillage.TextBox.MaxLength = 100

        'get dictionary data
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
        mdsDistrict = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmDistrict)
        mdsVillage = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmVillage)

        'init combos
        MCommon.ComboInit(Me.cboState, mdsState, "StateID", "State")
        MCommon.ComboInit(Me.cboDistrict, mdsDistrict, "DistrictID", "District")
        MCommon.ComboInit(Me.cboVillage, mdsVillage, "VillageID", "Village")
        MCommon.ComboInit(Me.cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)

        ' Any other census type leaves mstrYear empty, so the caption is unchanged.
        Select Case menmGRCensusType
            Case CBLDoc.DocTypeEnum.dtGR1819Census
                mstrYear = " - 1819"
        End Select

        ' Appends to the current caption, so each call adds the suffix once more. ShowModal calls
        ' this once per showing.
        Me.Text = Me.Text + mstrYear
    End Sub

    ''' <summary>
    ''' Copies the controls into mudtCensus, stamps the user and date, and returns it. This is the
    ''' inverse of FormDataFill. It can also set mblnValueChange when the preferred image differs
    ''' from the stored one.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Document
        'Purpose: Update data on the form
        'Inputs:  picture FilePath? ListRow
        'Outputs: none
        '08/01/2005
        '13-DEC-2006     2.4.4.1 >  Source ID added
        '28-JUL-2008     CLO-19(CLOOZ-30): Libraries. Records: database storage in sync and linkage
        ' 12/2008 CLO-30(CLOOZ-56)

        mudtCensus.ID = mintDocumentID

        mudtCensus.PersonalFileID = txtPersonalFileID.Text
        mudtCensus.Description = txtDescription.Text

        ' An empty combo text stores 0, meaning none. Otherwise the bound ID is stored.
        ' FormDataFill turns 0 back into an empty selection.
        mudtCensus.StateID = CType(IIf(cboState.Text.Length = 0, 0, cboState.SelectedValue), Integer)
        mudtCensus.VillageID = CType(IIf(cboVillage.Text.Length = 0, 0, cboVillage.SelectedValue), Integer)
        mudtCensus.DistrictID = CType(IIf(cboDistrict.Text.Length = 0, 0, cboDistrict.SelectedValue), Integer)
        mudtCensus.TitleID = CType(IIf(cboSource.Text.Length = 0, 0, cboSource.SelectedValue), Integer)

        mudtCensus.DocumentTypeID = menmGRCensusType
        ' Year and CountryID are constants here, not read from any control.
        mudtCensus.Year = "1819"
        mudtCensus.CountryID = 5

        ' A change of preferred image alone is enough to mark the record dirty, so it gets saved.
        If mudtCensus.File <> Me.DigitalFilesView.PreferredImage Then
            mblnValueChange = True
        End If

        mudtCensus.File = Me.DigitalFilesView.PreferredImage

        ' An empty path leaves FileType as it was. Only a non-empty path sets it to "Picture".
        If Not String.IsNullOrEmpty(mudtCensus.File) Then
            mudtCensus.FileType = "Picture"
        End If

        Try
            ' A thumbnail is built only for an existing picture file. If that fails, a message is
            ' shown but the document is still returned and saved without a new thumbnail.
            If mudtCensus.FileType = "Picture" And File.Exists(mudtCensus.File) Then
                mudtCensus.Thumbnail = cDBImage.CreateThumbnailBytes(mudtCensus.File, 100)
            End If
        Catch exp As Exception
            MsgBox("Image file '" & mudtCensus.File & "' is inaccessible or wrong format.")
        End Try

        mudtCensus.UpdateDate = Now.Date
        mudtCensus.UpdatedBy = gstrUserName
        Return mudtCensus
    End Function

    ''' <summary>
    ''' Puts a loaded document into the controls. The combos must already be bound by ControlsInit
    ''' for SelectedValue to take effect.
    ''' </summary>
    Private Sub FormDataFill(ByVal Directory As CBLDoc.Document)
        'Purpose: Fill data on the form with data from given object
        'Inputs:  Directory object
        'Outputs: none
        '08/02/2005
        '13-DEC-2006     2.4.4.1 > Added Source ID and support for old values

        txtPersonalFileID.Text = Directory.PersonalFileID
        txtDescription.Text = Directory.Description

        ' An ID of 0 clears the combo selection instead of looking up a row with ID 0.
        cboState.SelectedValue = IIf(Directory.StateID = 0, Nothing, Directory.StateID)
        cboVillage.SelectedValue = IIf(Directory.VillageID = 0, Nothing, Directory.VillageID)
        cboDistrict.SelectedValue = IIf(Directory.DistrictID = 0, Nothing, Directory.DistrictID)
        cboSource.SelectedValue = IIf(Directory.TitleID = 0, Nothing, Directory.TitleID)

        ' The "Last Updated" label is filled only when an updater is recorded. Otherwise it keeps
        ' whatever text it had.
        If Directory.UpdatedBy.Length > 0 Then lblUpdated.Text = "Last Updated By: " + Directory.UpdatedBy + " " + CStr(Directory.UpdateDate)

    End Sub

    ''' <summary>
    ''' Used after a delete, so the form shows neither field values nor the picture.
    ''' </summary>
    Public Sub FormDataClear()
        'Purpose: Clear form controls
        'Inputs:  none
        'Outputs: none
        '08/19/2005

        MCommon.FormDataClear(Me)
        Me.picImage.Image = Nothing

    End Sub

#End Region

#Region "Property member functions"
    '*****************************************************************************************
    'Property:      CurrentActionType
    'Purpose:       set or read Current Action Type
    'Scope:         private
    'Inputs:        no inputs for reading, frmMain.enmActionTypes for setting
    'Outputs:       frmMain.enmActionTypes for reading, no outputs for setting
    'Created:       08/02/2005
    '
    '*****************************************************************************************
    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            ' The setter applies control enabling for the mode and stores it. ShowModal sets it
            ' only after all data has been loaded.
            Return Me.menmActionType
        End Get
        Set(ByVal Value As frmMain.enmActionTypes)
            'Handles controls behavior on this form for different modes
            ' (Add Dircectory, Edit Directory....)
            Select Case Value
                Case frmMain.enmActionTypes.atAdd
                    Me.menmActionType = frmMain.enmActionTypes.atAdd
                    Me.FormControlsEnabled = True
                    Me.lblUpdated.Text = ""

                Case frmMain.enmActionTypes.atUpdate
                    Me.menmActionType = frmMain.enmActionTypes.atUpdate
                    Me.FormControlsEnabled = True

                ' Delete mode disables every control, then enables Cancel again so the form can
                ' still be closed.
                Case frmMain.enmActionTypes.atDelete
                    Me.menmActionType = frmMain.enmActionTypes.atDelete
                    Me.FormControlsEnabled = False
                    Me.btnCancel.Enabled = True
                    Me.lblUpdated.Text = ""
            End Select
        End Set
    End Property
    '*****************************************************************************************
    'Property:      FormControlsEnabled
    'Purpose:       enable or disable all controls on the form
    'Scope:         private
    'Inputs:        boolean value, True or False
    'Outputs:       boolean value, True or False
    'Created:       08/02/2005
    '
    '*****************************************************************************************
    Private Property FormControlsEnabled() As Boolean
        Get
        End Get
        Set(ByVal Value As Boolean)

            ' Only the form's top-level controls are changed. Controls inside containers follow
            ' their container's Enabled state.
            Dim ctlTemp As New Control

            For Each ctlTemp In Me.Controls
                ctlTemp.Enabled = Value
            Next
        End Set
    End Property

#End Region

#Region "Menu and buttons events handlers"
    ''' <summary>
    ''' After a confirmed delete the mode becomes atDelete and the flag is cleared. Form_Closing
    ''' then matches none of its branches and closes without prompting or deleting again.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'Purpose: Delete the record
        '09/02/2005

        Try
            If MsgBox("You are about to delete this census record and all linked records. Continue?", MsgBoxStyle.YesNo, "Delete?") = MsgBoxResult.Yes Then
                ' The attached file list is cleared before the document row is deleted.
                Me.DigitalFilesView.ClearList()
                DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                mblnValueChange = False
                FormDataClear()
                CurrentActionType = CType(frmMain.enmActionTypes.atDelete, frmMain.enmActionTypes)
                Me.Close()
            End If
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                   "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the people picker, links each chosen person to this document, rebuilds the grid and
    ''' selects the first newly linked person.
    ''' </summary>
    Private Sub btnLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLink.Click, ToolStripMenuItemLink.Click
        'Purpose: Show form for linking people to the event
        'Inputs:  none
        'Outputs: none
        '08/21/2005
        ' 09.27.2010 Changed for CLO-109(CLOOZ-71)
        Dim aryTemp() As String

        Try

            Dim frmLinkNew As New frmLink
            Dim dsTemp As New DataSet
            Dim clsCommonNew As New CBLCommon
            Dim clsCensusNew As New CBLCensus
            Dim intTemp As Integer
            Dim strLinkID As String
            Dim grItem As Janus.Windows.GridEX.GridEXRow

            dsTemp = clsCommonNew.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing)
            frmLinkNew.ShowModal(dsTemp, "", "", "People")

            If frmLinkNew.LinkIDs.Length > 0 Then

                ' frmLink returns the chosen IDs as one comma-separated string, for example
                ' "17,23". Each ID is linked separately, and the -1 argument is the same one
                ' TemplateHandle uses for new links.
                aryTemp = frmLinkNew.LinkIDs.Split(CChar(","))

                For Each strLinkID In aryTemp
                    intTemp = clsCensusNew.CensusLink(menmGRCensusType, mudtCensus.ID, CInt(strLinkID), "People", -1)

                Next

            End If

            LinkGrid()

            If frmLinkNew.LinkIDs.Length > 0 Then
                For Each grItem In Me.grdLink.GetRows
                    ' Only the first chosen ID is searched for and selected.
                    If grItem.Cells("PersonID").Value = aryTemp(0) Then
                        Me.grdLink.SelectedItems.Clear()
                        Me.grdLink.SelectedItems.Add(grItem.Position)
                        Me.grdLink.Row = grItem.Position
                        Exit For
                    End If
                Next

                Me.grdLink.Select()
            End If

            frmLinkNew.Dispose()
            frmLinkNew = Nothing
            dsTemp.Dispose()
            dsTemp = Nothing
            clsCensusNew = Nothing
            clsCommonNew = Nothing

            ' A full collection is forced after the picker and its dataset have been disposed.
            GC.Collect()

        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                   "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Removes the link for the selected row, found by its detail ID in column "ID", then rebuilds
    ''' the grid. The person record itself is left in place.
    ''' </summary>
    Private Sub btnUnLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUnlink.Click
        'Purpose: unlink people from document by deleting links
        'Inputs:  DocumentID, PersonID
        'Outputs: none
        '08/21/2005
        Try
            Dim clsCommonNew As New CBLCommon
            Dim clsCensusNew As New CBLCensus
            Dim dsTemp As New DataSet
            Dim intTemp As Integer
            Dim intDetailID As Integer

            If Me.grdLink.SelectedItems.Count = 0 Then Exit Sub
            intDetailID = CInt(Me.grdLink.GetRow.Cells("ID").Value)

            ' Forgets the remembered previous detail if it is the one being removed, so it is
            ' never offered to a later detail form.
            If mintPrevDetailId = intDetailID Then
                mintPrevDetailId = -1
            End If

            intTemp = clsCensusNew.CensusUnLink(menmGRCensusType, intDetailID)
            LinkGrid()
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                   "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail form for the selected row, then rebuilds the grid and puts the cursor back
    ''' on the same row.
    ''' </summary>
    Private Sub grdLink_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLink.DoubleClick, ToolStripMenuItemEdit.Click
        'Purpose: title individual detail
        'Inputs:  Nothing
        'Outputs: none
        '08/23/2005
        ' 09/27/2010 Changed for CLO-109(CLOOZ-71)
        Dim intCensusDetailId As Integer
        Dim intPrevDetailId As Integer = -1
        Dim bIsFirstLink As Boolean = False

        ' If evaluates to true if there is at least one person in the grid control and
        ' if any of the rows are currently selected, false otherwise
        If Me.grdLink.RowCount > 0 And Not Me.grdLink.GetRow Is Nothing Then

            ' Note: This grid control is displaying people data
            ' Get the right ID for the clow selected in the grid control
            intCensusDetailId = CInt(Me.grdLink.GetRow.Cells("ID").Value)

            Dim line As Integer
            line = Me.grdLink.Row
            Dim caption As String
            caption = Me.grdLink.GetRow.Cells("Given Name").Value & Space(1) & Me.grdLink.GetRow.Cells("Surname").Value

            ' A Details value of 0 marks a row whose detail has not been entered yet.
            bIsFirstLink = Not CBool(Me.grdLink.GetRow.Cells("Details").Value)

            ' A previous detail is offered only for a row without details, different from the last
            ' one opened, after a detail form has been opened in this grid mode, and when
            ' MCommon.FillDetails() allows it. Example: after opening detail 12, double-clicking
            ' an empty row 15 passes 12; double-clicking 12 again passes -1.
            If bIsFirstLink AndAlso intCensusDetailId <> mintPrevDetailId AndAlso mblnWasOpened AndAlso MCommon.FillDetails() Then
                intPrevDetailId = mintPrevDetailId
            End If

            ' Now, depending on which Germany Census type is shown in the Form, create based form or individual detail form
            Select Case menmGRCensusType
                ' Only the 1819 census type has a detail form. For any other type nothing opens,
                ' but the row is still remembered.
                Case CBLDoc.DocTypeEnum.dtGR1819Census
                    Dim frmGermany1819Detail As New frm1819GermanyDetail
                    frmGermany1819Detail.Text = caption

                    frmGermany1819Detail.ShowModal(Me, intCensusDetailId, intPrevDetailId)
            End Select

            mblnWasOpened = True
            mintPrevDetailId = intCensusDetailId

            ' LinkGrid clears the selection, so the row position saved before the form opened is
            ' restored.
            LinkGrid()
            Me.grdLink.Row = line

        End If

    End Sub

    ''' <summary>
    ''' Last step for every way of closing. In Update mode with pending changes it offers to save,
    ''' running the same checks as btnExit_Click. In Add mode it deletes the row inserted by
    ''' ShowModal, after confirmation when the record is dirty and silently when it is not.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'Purpose: Save modifications to the database and close the form
        'Inputs:  none
        'Outputs: none
        '12/02/2005

        Dim dr As DialogResult
        Dim doc As CBLDoc

        Try

            ' File additions or removals in the digital file view count as unsaved changes too.
            mblnValueChange = mblnValueChange Or Me.DigitalFilesView.ValueChange
            If Me.menmActionType = frmMain.enmActionTypes.atUpdate Then
                ' Answering No to the save question closes the form without writing anything.
                If mblnValueChange = True Then
                    'Changes are pending. We have to save changes or discard them and exit the form
                    If MsgBox("You have got unsaved data in the form." & vbNewLine & _
                                   "Would you like to save data?", MsgBoxStyle.YesNo, "Unsaved Data") = MsgBoxResult.Yes Then

                        'missing PFN
                        If CBool(ghtSettings.Item("Warn for missing PFN")) Then
                            If Me.txtPersonalFileID.Text = "" Then
                                dr = MessageBox.Show("Warning:  You have not entered a Personal File #." & vbCrLf & "Do you want to save the record without any value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                If dr = DialogResult.No Then
                                    ' Cancelling the close keeps the form open, so the user can
                                    ' enter the number.
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If

                        'duplicate PFN
                        If CBool(ghtSettings.Item("Warn for dupl PFN")) Then
                            doc = New CBLDoc()
                            Dim intRes As Integer

                            intRes = doc.GetPFNCount(Me.txtPersonalFileID.Text.Trim, Me.mudtCensus.PersonalFileID)
                            If intRes > 0 Then
                                Dim dr1 As DialogResult
                                dr1 = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & vbCrLf & "Do you want to save the record with the duplicate value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                If dr1 = DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If

                        End If

                        SaveLayout()
                        DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet)
                        UpdateVitals()
                    End If
                End If
            ElseIf Me.menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange = True Then
                ' No Save option is offered in Add mode. Saving a new record goes through
                ' btnExit_Click, which first switches the mode to atUpdate.
                If MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                    Me.DigitalFilesView.ClearList()
                    DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                Else
                    e.Cancel = True
                End If
            ElseIf Me.menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange = False Then
                ' A new record that was never changed is removed without asking.
                DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
            End If

            ' The combo handlers added in ShowModal are removed only when the form really closes.
            If Not e.Cancel Then MComboFly.AddHandlerToComboEditBox(Me, False)


        Catch oleExp As OleDbException
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & oleExp.TargetSite.ReflectedType.Name & "." & oleExp.TargetSite.Name & vbNewLine & _
                   "Description: " & oleExp.Message, MsgBoxStyle.Critical, "Error")
            ' A database error in Update mode keeps the form open so the edits are not lost. In
            ' Add mode the form still closes.
            If Me.menmActionType = frmMain.enmActionTypes.atUpdate Then e.Cancel = True
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                   "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' -1 asks OpenSource to create a new source, not to open an existing one.
    ''' </summary>
    Private Sub btnSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSource.Click
        'Purpose: Open a form showing attributes for each source type
        'Inputs:  iID, if by default an ID of a source is unknown
        'Outputs: none
        '12/12/2006
        OpenSource(-1)
    End Sub

    ''' <summary>
    ''' Copies the global template into a new record: digital files, Personal File #, source, and
    ''' links for each template person. The links need mudtCensus.ID, so this must run after the
    ''' insert.
    ''' </summary>
    Private Sub TemplateHandle()
        'Purpose: Insert template values
        'Inputs:  none
        'Outputs: none
        '01/04/2007

        If gblnUseTemplate = True Then
            'Deal with digital files and pictures
            Me.DigitalFilesView.InsertCollection(gcollectTemplateDigitalFiles)

            'Personal file ID
            Me.txtPersonalFileID.Text = gstrTemplatePersonalFileID

            'Source ID
            Me.cboSource.SelectedValue = IIf(gintTemplateSourceID = 0, Nothing, gintTemplateSourceID)

            Dim clsCensusNew As New CBLCensus

            'link
            If (Not gaintTemplateLinkedPeople Is Nothing) Then
                Dim intTemp As Integer, intPeopleID As Integer
                For Each intPeopleID In gaintTemplateLinkedPeople
                    ' Each template person is linked with the same -1 argument that btnLink_Click
                    ' uses.
                    intTemp = clsCensusNew.CensusLink(menmGRCensusType, mudtCensus.ID, intPeopleID, "People", -1)
                Next
            End If
        End If

        ' Set even when no template is used. ShowModal overrides it afterwards according to
        ' gblnUseTemplate.
        mblnValueChange = True

    End Sub

    ''' <summary>
    ''' Writes pending changes before the report opens, so the report reads the same data the form
    ''' shows.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click
        'Purpose: Show the Report form
        '12/11/2005
        ' 01/06/2010 Changed for CLO-74(CLOOZ-31). Removed full width and lineage flags

        Try

            ' After this, a record begun in Add mode is treated as existing, and closing no longer
            ' deletes it.
            If Me.mblnValueChange Then Me.menmActionType = frmMain.enmActionTypes.atUpdate
            If Me.mblnValueChange Then DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet)
            Me.mblnValueChange = False  'Reset flag especially after DataManage

            Me.Cursor = Cursors.WaitCursor

            With New frmReportView
                .ShowCensusReport(Me.mudtCensus.ID, Me.mudtCensus.DocumentTypeID, "", frmReportView.ReportTypeEnum.Person)
            End With

            Me.Cursor = Cursors.Arrow

        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                   "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' The grid-mode radio handlers save the layout, switch mode and forget the last opened detail
    ''' and sort state before rebinding. Before the form is loaded they do nothing.
    ''' </summary>
    Private Sub radioPeople_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioPeople.CheckedChanged
        'Purpose: reload people 
        'Inputs:  none
        'Outputs: none
        '07/06/2005

        If mbFormLoaded = False Then Exit Sub

        If Me.radioPeople.Checked = True Then
            SaveLayout()

            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople

            'reset to avoid an unexpected behavior and exceptions
            mblnWasOpened = False

            clsSortKey = Nothing
            htCol = Nothing

            LinkGrid()
        End If

    End Sub

    Private Sub radioBusiness_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioBusiness.CheckedChanged
        'Purpose: reload business data
        'Inputs:  none
        'Outputs: none
        '07/06/2005

        If mbFormLoaded = False Then Exit Sub

        If Me.radioBusiness.Checked = True Then
            SaveLayout()

            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness

            'reset to avoid an unexpected behavior and exceptions
            mblnWasOpened = False

            clsSortKey = Nothing
            htCol = Nothing

            LinkGrid()
        End If

    End Sub

    ''' <summary>
    ''' Creates a blank person (or business, in that grid mode), links it, and opens the detail form
    ''' with a name required. On OK, the names entered there are copied to the person. Otherwise the
    ''' link and the person are removed again, so no blank person is left behind.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemNew.Click, btnNew.Click
        'Purpose: add new person and initiate data entry form
        'Inputs:  none
        'Outputs: none
        '08/23/2005

        Try

            Dim clsCommonNew As New CBLCommon, clsLinkNew As New CBLLink, clsPeopleNew As New CBLPeople, clsBusinessNew As New CBLBusiness
            Dim intResult As Integer, intDetailID As Integer, intPrevDetailID As Integer = -1
            Dim strName As String
            Dim udtPerson As CBLPeople.Person, udtBusiness As CBLBusiness.Business

            Select Case Me.menmGridMode
                Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                    udtPerson.Surname = ""
                    udtPerson.Given = ""
                    udtPerson.Prefix = ""
                    udtPerson.Suffix = ""
                    udtPerson.AltSurnames = ""
                    udtPerson.MarriedNames = ""
                    udtPerson.BirthYear = ""
                    udtPerson.MarriageYear = ""
                    udtPerson.DeathYear = ""
                    udtPerson.SortBirth = ""
                    udtPerson.SortDeath = ""
                    udtPerson.SortMarriage = ""
                    udtPerson.Remarks = ""
                    ' The new person ID is one above the current maximum, stored as text: with a
                    ' maximum of 500 it becomes "501".
                    udtPerson.PersonID = CStr(clsPeopleNew.MaxIDGet() + 1)
                    udtPerson.UpdateDate = Now.Date
                    udtPerson.UpdatedBy = gstrUserName
                    clsPeopleNew.PersonAdd(udtPerson)

                    'Link New Business to Census
                Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                    udtBusiness.BusinessID = CStr(clsBusinessNew.MaxIDGet() + 1)
                    udtBusiness.UpdateDate = Now.Date
                    udtBusiness.UpdatedBy = gstrUserName
                    clsBusinessNew.BusinessAdd(udtBusiness)
            End Select

            ' The link is always made as a "People" link using udtPerson.PersonID. intDetailID is
            ' then used as this row's detail ID for the detail form, the undo and the reselect.
            intResult = Me.mclsCensus.CensusLink(menmGRCensusType, Me.mudtCensus.ID, udtPerson.PersonID, "People", intDetailID)
            strName = "New Person (Census)"

            ' Same rule as in grdLink_DoubleClick, except that a new row never has details, so no
            ' Details check is made.
            If intDetailID <> mintPrevDetailId AndAlso mblnWasOpened AndAlso MCommon.FillDetails() Then
                intPrevDetailID = mintPrevDetailId
            End If

            Select Case menmGRCensusType
                Case CBLDoc.DocTypeEnum.dtGR1819Census
                    Dim frmDetail As New frm1819GermanyDetail
                    frmDetail.Text = strName
                    ' RequireName is set only while the form is shown, then reset, so the form
                    ' instance does not keep it.
                    frmDetail.RequireName = True
                    frmDetail.ShowModal(Me, intDetailID, intPrevDetailID)
                    frmDetail.RequireName = False
                    If frmDetail.DialogResult = System.Windows.Forms.DialogResult.OK Then
                        udtPerson.Surname = frmDetail.DetailData.Surname
                        udtPerson.Given = frmDetail.DetailData.GivenName
                        clsPeopleNew.PersonUpdate(udtPerson)
                        Me.mblnWasOpened = True
                        Me.mintPrevDetailId = intDetailID
                    Else
                        ' Cancelling the detail form undoes both the link and the person created
                        ' above.
                        intResult = Me.mclsCensus.CensusUnLink(menmGRCensusType, intDetailID)
                        clsPeopleNew.PersonDelete(udtPerson.PersonID.ToString)
                    End If
            End Select

            Me.LinkGrid()

            ' Both branches select the row whose "ID" matches the new detail ID.
            For Each grItem As Janus.Windows.GridEX.GridEXRow In Me.grdLink.GetRows
                If Me.menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                    If grItem.Cells("ID").Value = intDetailID Then
                        Me.grdLink.SelectedItems.Clear()
                        Me.grdLink.SelectedItems.Add(grItem.Position)
                        Me.grdLink.Row = grItem.Position
                        Exit For
                    End If
                ElseIf Me.menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                    If grItem.Cells("ID").Value = intDetailID Then
                        Me.grdLink.SelectedItems.Clear()
                        Me.grdLink.SelectedItems.Add(grItem.Position)
                        Me.grdLink.Row = grItem.Position
                        Exit For
                    End If
                End If
            Next
            Me.grdLink.Select()

        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                   "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' The preferred picture is displayed only after the form is visible, and only when the stored
    ''' file is a picture.
    ''' </summary>
    Private Sub frmGermanyCensus_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        '10/23/2005

        If Not String.IsNullOrEmpty(mudtCensus.File) And mudtCensus.FileType = "Picture" Then
            Me.DigitalFilesView.PictureShow(mudtCensus.File)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Runs the vital-data sync for this document after a save. It uses the people-link dataset
    ''' from the last LinkGrid and the current mudtCensus, so it must follow DataManage.
    ''' </summary>
    Private Sub UpdateVitals()
        Dim clsSync As CSyncExport
        Dim RefInfo As IExtDataAccess = Nothing
        Dim blnResult As Boolean
        clsSync = New CSyncExport(mintDocumentID, CSyncExport.SyncExportType.Document, menmGRCensusType, RefInfo, blnResult, True, 0)
        clsSync.CheckVitalUpdates(mdsLinkToPeople, Me.mudtCensus)
        clsSync = Nothing
    End Sub


    ''' <summary>
    ''' Stores the grid layout under one fixed key, shared by every Germany census form. Any old
    ''' entry is removed and the settings saved before the encoded new layout is added, because the
    ''' table's Add does not accept an existing key.
    ''' </summary>
    Private Sub SaveLayout()
        ClearLinkSettings()

        Dim strLayoutKey As String = "LinkGrid Germany Censuses"
        Dim strXML As String = grdLink.GetLayout.LayoutString

        If ghtSettings.ContainsKey(strLayoutKey) Then
            ghtSettings.Remove(strLayoutKey)
            SettingsSave(ghtSettings)
        End If
        strXML = EncodeXMLString(strXML)
        ghtSettings.Add(strLayoutKey, strXML)
    End Sub

    ''' <summary>
    ''' Restores the saved grid layout if there is one. CurrentLayout is reset first, so LinkGrid
    ''' knows it must build the columns itself when nothing was saved.
    ''' </summary>
    Private Sub LoadLayout()
        Dim strLayoutKey As String

        Me.grdLink.CurrentLayout = Nothing
        strLayoutKey = "LinkGrid Germany Censuses"
        ' The key is a constant, so this test always passes.
        If strLayoutKey Is Nothing = False AndAlso strLayoutKey <> "" Then
            If ghtSettings.ContainsKey(strLayoutKey) Then
                ' decode the layout
                Dim strXML As String
                strXML = CStr(ghtSettings(strLayoutKey))
                If strXML Is Nothing = False AndAlso strXML <> "" Then
                    strXML = DecodeXMLString(strXML)
                    ' load the layout
                    Dim objLayout As New Janus.Windows.GridEX.GridEXLayout
                    objLayout.LayoutString = strXML
                    ' add it to the MRU
                    Me.grdLink.Layouts.Clear()
                    Me.grdLink.Layouts.Add(objLayout)
                    Me.grdLink.CurrentLayout = objLayout
                End If
            End If
        End If

        ' These grid settings are applied on every load, with or without a saved layout: read-only
        ' cells, tooltips in the status bar, no group-by box, selection still highlighted when the
        ' grid loses focus, and Tab moving between controls.
        Me.grdLink.CellToolTip = Janus.Windows.GridEX.CellToolTip.StatusBar
        Me.grdLink.GroupByBoxVisible = False
        Me.grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        Me.grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
    End Sub

    ''' <summary>
    ''' With -1, opens the sources form to pick or create a source. Otherwise it looks up the
    ''' source's document type and opens the matching editor. The source combo is refreshed and
    ''' reselected afterwards when there is an ID to select.
    ''' </summary>
    Public Sub OpenSource(ByVal iID As Object) Implements IEsourceHoster.OpenSource
        'Purpose: Open a form showing attributes for the given source
        'Inputs:  iID, -1 if the ID of a source is unknown
        'Outputs: none
        Dim intSourceID As Integer
        Dim blnClosedOK As Boolean
        Dim lngSourceID As Long, lngDocTypeID As Long

        Try
            intSourceID = CInt(iID)
            If intSourceID = -1 Then
                Dim frmSourcesNew As New frmSources
                frmSourcesNew.ShowModal(intSourceID)
                If intSourceID > -1 Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    MCommon.ComboInit(Me.cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    Me.cboSource.SelectedValue = intSourceID
                End If
            Else
                Dim aryParams As ArrayList
                Dim prmSourceID As OleDbParameter
                Dim dsSource As DataSet

                blnClosedOK = False
                lngSourceID = intSourceID
                ' The shared command's parameters are cleared so no earlier call's parameters are
                ' sent with this query.
                gclsDAClooz.mcomCommand.Parameters.Clear()
                aryParams = New ArrayList
                prmSourceID = New OleDbParameter("SourceID", intSourceID)
                aryParams.Add(prmSourceID)
                dsSource = CType(gclsDAClooz.SPExecute("qrySourceGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, aryParams), DataSet)
                ' This assumes the query returned a row. If it returns none, the error is caught
                ' below and shown as a message.
                lngDocTypeID = CLng(dsSource.Tables(0).Rows(0)("DocumentTypeID"))
                ' A source with type 0 is treated as 97 and opens in the register form.
                If lngDocTypeID = 0 Then lngDocTypeID = 97

                ' 95 opens the book form, 96 the certificate form, 97, 98 and 101 the register
                ' form, 99 the journal form, 100 the newspaper form and 102 the web form. Any
                ' other type opens nothing, so blnClosedOK stays False.
                Select Case lngDocTypeID
                    Case 95
                        Dim frmBook As New frmSourceBook
                        frmBook.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocTypeID, CBLDoc.DocTypeEnum), CStr(lngSourceID), 0, True)
                        blnClosedOK = frmBook.IsClosedOK
                    Case 96
                        Dim frmCertificate As New frmSourceCertificate
                        frmCertificate.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocTypeID, CBLDoc.DocTypeEnum), CStr(lngSourceID), 0, True)
                        blnClosedOK = frmCertificate.IsClosedOK
                    Case 97
                        Dim frmRegister As New frmSourceRegister
                        frmRegister.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocTypeID, CBLDoc.DocTypeEnum), CStr(lngSourceID), 0, True)
                        blnClosedOK = frmRegister.IsClosedOK
                    Case 98
                        Dim frmRegister As New frmSourceRegister
                        frmRegister.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocTypeID, CBLDoc.DocTypeEnum), CStr(lngSourceID), 0, True)
                        blnClosedOK = frmRegister.IsClosedOK
                    Case 101
                        Dim frmRegister As New frmSourceRegister
                        frmRegister.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocTypeID, CBLDoc.DocTypeEnum), CStr(lngSourceID), 0, True)
                        blnClosedOK = frmRegister.IsClosedOK
                    Case 99
                        Dim frmJournal As New frmSourceJournal
                        frmJournal.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocTypeID, CBLDoc.DocTypeEnum), CStr(lngSourceID), 0, True)
                        blnClosedOK = frmJournal.IsClosedOK
                    Case 100
                        Dim frmNewspaper As New frmSourceNewspaper
                        frmNewspaper.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocTypeID, CBLDoc.DocTypeEnum), CStr(lngSourceID), 0, True)
                        blnClosedOK = frmNewspaper.IsClosedOK
                    Case 102
                        Dim frmWeb As New frmSourceWeb
                        frmWeb.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocTypeID, CBLDoc.DocTypeEnum), CStr(lngSourceID), 0, True)
                        blnClosedOK = frmWeb.IsClosedOK
                End Select

                ' The combo is refreshed only when the editor reports it closed OK, so a cancelled
                ' edit leaves the list as it was.
                If blnClosedOK And lngSourceID > -1 Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    MCommon.ComboInit(Me.cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    Me.cboSource.SelectedValue = intSourceID
                End If
            End If
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                   "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub uitabFileDesc_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabFileDesc.SelectedTabChanged
        ' Moves the cursor into the description box when its tab is selected, so the user can type
        ' straight away.
        If uitabDesc.Selected Then txtDescription.Focus()
    End Sub

End Class
