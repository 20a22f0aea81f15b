' Drives a modal editor for one U.S. census document record: ShowModal prepares the form for an
' add or an update, fills the people or business link grid, and then blocks in ShowDialog until
' the user saves or cancels. For an add, the record is written to the store before the dialog
' opens, so the document has an ID for digital files and links, and a later save is issued as an
' update. ControlsInit clears the form and sets up combos, the title and census-specific controls,
' and it must run before FormDataFill or LinkGrid. LinkGrid reads the shared mode field
' menmGridMode and the document ID. btnExit_Click runs the personal file number checks and then
' saves through DataManage.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Windows.forms
Imports Janus.Windows.GridEX
Imports System.Diagnostics.Debug
Partial Public Class frmUSCensus
    Inherits System.Windows.Forms.Form
    Implements IEsourceHoster

#Region "Members"

#End Region

#Region "New Code"
    ''' <summary>
    ''' Entry point: stores the document ID, census type and action in fields that LinkGrid,
    ''' ControlsInit and DataManage read later, prepares the form for the action, and shows it
    ''' modally; for a delete it returns before anything is shown.
    ''' </summary>
    Public Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, Optional ByVal USCensus As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, Optional ByVal DocumentID As Integer = -1, Optional ByVal Year As String = "")

        mintDocumentID = DocumentID
        menmUSCensusType = USCensus

        menmActionType = ActionType

        AddHandlerToComboEditBox(Me, True)
        Select Case ActionType

            Case frmMain.enmActionTypes.atAdd
                menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
                ControlsInit()
                ' Reads the freshly cleared controls into mudtCensus, so the record inserted below
                ' holds the form's initial values.
                mudtCensus = FormDataGet()
                mblnValueChange = True
                ' The dirty flag was just set to True, so DataManage inserts the record now;
                ' mudtCensus is passed ByRef, so its ID afterwards holds the newly allocated
                ' document ID that LoadView below uses.
                DataManage(ActionType, mudtCensus)

                Me.DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, Me.picImage, mudtCensus.File)
                TemplateHandle()
                LinkGrid()


            Case frmMain.enmActionTypes.atUpdate
                Dim objDoc As CBLDoc = New CBLDoc
                ' The record is loaded through the dtDirectory document type, whatever the census
                ' type stored in menmUSCensusType.
                mudtCensus = objDoc.DocumentGet(CBLDoc.DocTypeEnum.dtDirectory, DocumentID)
                ' Only a picture file is handed to the viewer; any other file type is blanked on
                ' the in-memory record before LoadView runs.
                If mudtCensus.FileType <> "Picture" Then
                    mudtCensus.File = ""
                    mudtCensus.FileType = ""
                End If
                Me.DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, Me.picImage, mudtCensus.File)
                menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
                ' ControlsInit clears every control, so it has to run before FormDataFill, or the
                ' loaded values would be wiped.
                ControlsInit()

                LinkGrid()
                FormDataFill(mudtCensus)
                ' A record just loaded starts clean; the check below then sets the same value
                ' again for an update.
                mblnValueChange = False
            ' A delete returns here, before CurrentActionType, mbFormLoaded or ShowDialog are
            ' touched, so no form appears.
            Case frmMain.enmActionTypes.atDelete
                Exit Sub
        End Select

        CurrentActionType = ActionType
        ' This overrides the mblnValueChange set in each branch above: with a template in use a
        ' new record starts dirty, otherwise the form starts clean, even right after an add.
        If MResearchLogTemplate.gblnUseTemplate = True AndAlso ActionType = frmMain.enmActionTypes.atAdd Then
            mblnValueChange = True
        Else
            mblnValueChange = False
        End If
        ' LinkGrid checks this flag: the automatic switch to the business grid happens only while
        ' it is still False, during the first fill in this method.
        mbFormLoaded = True

        ' Blocks until the form closes; everything above must be in place first.
        ShowDialog()

    End Sub

    ''' <summary>
    ''' Binds grdLink to the people or business links of the current document, chosen by
    ''' menmGridMode, and sets up columns, headers, widths and sort only when LoadLayout left no
    ''' current layout.
    ''' </summary>
    Private Sub LinkGrid()
        Dim gcSortColumn As String = ""
        ' Default key column for the width helper; the agricultural and first manufacturing
        ' schedules switch it to LineNo because their link data uses that column name.
        Dim gcInitSortColumn As String = "Line"
        Dim gnFixedColumns As Integer = 0

        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            mdsLinkToPeople = mclsCensus.CensusLinkDataGet(menmUSCensusType, mintDocumentID, "People")

            ' On the first fill only, if the document has no linked people and the business option
            ' is enabled (manufacturing schedules, see ControlsInit), the business links are
            ' fetched; when any exist, the grid opens in business mode instead. Example: a
            ' manufacturing schedule with 0 people links and 2 business links opens showing the 2
            ' businesses.
            If (Not mbFormLoaded) AndAlso mdsLinkToPeople IsNot Nothing AndAlso mdsLinkToPeople.Tables.Count > 0 _
               AndAlso mdsLinkToPeople.Tables(0).Rows.Count = 0 AndAlso radioBusiness.Enabled Then
                mdsLinkToBusiness = mclsCensus.CensusLinkDataGet(menmUSCensusType, mintDocumentID, "Business")
                If (mdsLinkToBusiness IsNot Nothing AndAlso mdsLinkToBusiness.Tables.Count > 0 AndAlso mdsLinkToBusiness.Tables(0).Rows.Count > 0) Then
                    radioBusiness.Checked = True
                    menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness
                End If
            End If
        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            mdsLinkToBusiness = mclsCensus.CensusLinkDataGet(menmUSCensusType, mintDocumentID, "Business")
        End If

        ' A layout restored here skips all the column setup below, because that setup runs only
        ' when CurrentLayout is Nothing.
        LoadLayout()

        With grdLink
            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                ' Assumes the fetch returned a dataset with at least one table; Tables(0) throws
                ' otherwise.
                .SetDataBinding(mdsLinkToPeople, mdsLinkToPeople.Tables(0).TableName)
                If .CurrentLayout Is Nothing Then
                    .RetrieveStructure()

                    ' Column set, header text, sort order and fixed-column count depend on the
                    ' schedule: two groups of agricultural and manufacturing types use LineNo or
                    ' omit Page and Line, and every other type uses Page and Line.
                    Select Case menmUSCensusType

                        Case CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, _
                        CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1885AgCensus
                            GridColumnsVisibilitySet(grdLink, "PersonID,Alternate ID,Page,LineNo,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                            GridColumnsHeaderSubstitute(grdLink, "PersonID,Alternate ID,Page,LineNo,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", _
                                                        "ID,Alt. ID,Page,Line,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                            gcSortColumn = "Page,LineNo,Surname,Given Name"
                            gcInitSortColumn = "LineNo"
                            gnFixedColumns = 2

                        Case CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                            GridColumnsVisibilitySet(grdLink, "PersonID,Alternate ID,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                            GridColumnsHeaderSubstitute(grdLink, "PersonID,Alternate ID,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", _
                                                        "ID,Alt. ID,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                            gcSortColumn = "Surname,Given Name"

                        Case Else
                            GridColumnsVisibilitySet(grdLink, "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                            GridColumnsHeaderSubstitute(grdLink, "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", _
                                                        "ID,Alt. ID,Page,Line,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                            gcSortColumn = "Page,Line,Surname,Given Name"
                            gnFixedColumns = 2
                    End Select

                    ' The Details column holds 0 or 1, so it is shown as a checkbox mapped to
                    ' those two values.
                    .RootTable.Columns("Details").ColumnType = ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1


                    ' Sets widths, freezes gnFixedColumns leading columns (2 for paged layouts, 0
                    ' for the second manufacturing schedules) and uses gcInitSortColumn as the key
                    ' column.
                    SetPeopleGridColumnWidth(grdLink, True, gnFixedColumns, gcInitSortColumn)
                    SortGridByColumn(grdLink, gcSortColumn, Janus.Windows.GridEX.SortOrder.Ascending)
                End If
            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                ' Same table precondition as the people binding: the business dataset must contain
                ' a table.
                .SetDataBinding(mdsLinkToBusiness, mdsLinkToBusiness.Tables(0).TableName)
                If .CurrentLayout Is Nothing Then
                    .RetrieveStructure()

                    Select Case menmUSCensusType

                        Case CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, _
                        CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1885AgCensus
                            GridColumnsVisibilitySet(grdLink, "BusinessID,Alternate ID,Page,LineNo,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", Nothing)
                            GridColumnsHeaderSubstitute(grdLink, "BusinessID,Alternate ID,Page,LineNo,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", _
                                                        "ID,Alt. ID,Page,Line,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details")
                            gcSortColumn = "Page,LineNo,Business/Organization Name"
                            gcInitSortColumn = "LineNo"
                            gnFixedColumns = 2

                        Case CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                            GridColumnsVisibilitySet(grdLink, "BusinessID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", Nothing)
                            GridColumnsHeaderSubstitute(grdLink, "BusinessID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", _
                                                        "ID,Alt. ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details")
                            gcSortColumn = "Business/Organization Name"

                        Case Else
                            GridColumnsVisibilitySet(grdLink, "BusinessID,Alternate ID,Page,Line,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", Nothing)
                            GridColumnsHeaderSubstitute(grdLink, "BusinessID,Alternate ID,Page,Line,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", _
                                                        "ID,Alt. ID,Page,Line,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details")
                            gcSortColumn = "Page,Line,Business/Organization Name"
                            gnFixedColumns = 2
                    End Select

                    ' Same 0/1 checkbox mapping for Details as in the people grid.
                    .RootTable.Columns("Details").ColumnType = ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1

                    SetBusinessGridColumnWidth(grdLink, True, gnFixedColumns, gcInitSortColumn)
                    SortGridByColumn(grdLink, gcSortColumn, Janus.Windows.GridEX.SortOrder.Ascending)
                End If

            End If

            ' Removes the first selected row from the selection so the grid opens without that row
            ' highlighted.
            If (.SelectedItems.Count <> 0) Then .SelectedItems.Remove(.SelectedItems.Item(0))
        End With
    End Sub

    ''' <summary>
    ''' Drops any pending link settings before closing, without saving the record.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ClearLinkSettings()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save and close: runs the optional personal file number warnings, writes the form data as an
    ''' update, refreshes vitals and closes; answering No to either warning leaves the form open.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim menmActionTypeTemp As frmMain.enmActionTypes
        Dim mResult As DialogResult
        menmActionTypeTemp = menmActionType

        Try

            ' Nothing is saved in delete mode; the button then does nothing.
            If menmActionType <> frmMain.enmActionTypes.atDelete Then
                If CBool(ghtSettings.Item("Warn for missing PFN")) = True Then
                    ' This test compares the raw text, so only a completely empty box triggers the
                    ' warning, while the duplicate check below trims the text.
                    If (txtPersonalFileID.Text = "") Then
                        mResult = MessageBox.Show("Warning:  You have not entered a Personal File " & "#." & ControlChars.CrLf _
                                         & "Do you want to save the record without any value?", "Warning", _
                                         MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                        If (mResult = DialogResult.No) Then
                            'Form is kept open and the user can enter the pfn
                            Exit Sub
                        End If
                    End If
                End If
                If CBool(ghtSettings.Item("Warn for dupl PFN")) = True Then
                    Dim PFNDoc As New CBLDoc
                    ' Counts other uses of the trimmed number; the record's current stored number
                    ' is also passed to the query.
                    Dim count As Integer = PFNDoc.GetPFNCount(txtPersonalFileID.Text.Trim, mudtCensus.PersonalFileID)
                    If (count > 0) Then
                        mResult = MessageBox.Show("Warning:  The Personal File " & "# you have entered has already been used." & ControlChars.CrLf _
                                         & "Do you want to save the record with the duplicate value?", "Warning", _
                                         MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                        If (mResult = DialogResult.No) Then
                            'Form is kept open and the user can enter the pfn
                            Exit Sub
                        End If
                    End If
                End If

                ' The grid layout is saved before the data, so the next LinkGrid call restores it
                ' through LoadLayout.
                SaveLayout()
                ' An added record was already inserted in ShowModal, so every save from here on is
                ' an update.
                menmActionType = frmMain.enmActionTypes.atUpdate
                ' DataManage writes only when mblnValueChange is True, so an untouched form saves
                ' no document data, though UpdateVitals still runs.
                DataManage(menmActionType, FormDataGet)
                UpdateVitals()
                ' Both dirty flags are cleared after a successful save so the form and the file
                ' viewer read as unchanged when it closes.
                mblnValueChange = False
                Me.DigitalFilesView.ValueChange = False
                Me.Close()
            End If
        Catch objOleDbException As OleDbException
            ' Any failure in the checks or the save is reported in a message box and the form
            ' stays open; the source shown comes from the exception's TargetSite.
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                   "Source: " & objOleDbException.TargetSite.ReflectedType.Name & "." & objOleDbException.TargetSite.Name & ControlChars.CrLf & _
                   "Description: " & objOleDbException.Message, MsgBoxStyle.Critical, "Error")
        Catch objException As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                   "Source: " & objException.TargetSite.ReflectedType.Name & "." & objException.TargetSite.Name & ControlChars.CrLf & _
                   "Description: " & objException.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Applies one action to the document store: add and update write only when the form is dirty,
    ''' while delete always writes.
    ''' </summary>
    Private Sub DataManage(ByVal ActionType As Clooz.frmMain.enmActionTypes, ByRef Directory As CBLDoc.Document)
        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    Dim objDoc As CBLDoc = New CBLDoc
                    ' New IDs are one past the current maximum; for example, with a highest
                    ' existing ID of 41 the new document gets 42.
                    mintDocumentID = objDoc.MaxDocIDGet() + 1

                    ' Directory is ByRef, so the caller's variable receives the new ID as well.
                    Directory.ID = mintDocumentID
                    objDoc.DocumentManage(ActionType, Directory)

                    ' The new ID is also kept in the global gintLastAddedRecordId.
                    gintLastAddedRecordId = mintDocumentID

                End If

            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    Dim objDoc As CBLDoc = New CBLDoc
                    objDoc.DocumentManage(ActionType, Directory)
                End If

            Case frmMain.enmActionTypes.atDelete
                Dim objDoc As CBLDoc = New CBLDoc
                objDoc.DocumentManage(ActionType, Directory)

        End Select

    End Sub

    ''' <summary>
    ''' Resets the form for the census type in menmUSCensusType: clears controls, caps text lengths,
    ''' loads the dictionary lists into the combos, sets the title, shows the SD/ED fields for
    ''' listed schedules, and enables the business option for manufacturing schedules.
    ''' </summary>
    Private Sub ControlsInit()
        ' Clears every control first; ShowModal depends on this ordering for both add and update.
        MCommon.FormDataClear(Me)
        txtPersonalFileID.MaxLength = 100
        txtED.MaxLength = 10
        txtSD.MaxLength = 10
        cboCounty.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboTownship.TextBox.MaxLength = 100

        ' Each dictionary list is fetched again on every call and held in its field for the combo
        ' binding below.
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)

        ' Each combo is bound to its dataset with the ID column as value and the name column as
        ' display text.
        ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
        ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        ComboInit(cboCity, mdsCity, "CityID", "City")
        ComboInit(cboState, mdsState, "StateID", "State")
        ComboInit(cboTownship, mdsTownship, "TownshipID", "Township")


        ' Picks the window title. There is no Case Else, so a type not listed keeps whatever
        ' mstrYear held before. Several titles end with a space.
        Select Case menmUSCensusType
            Case CBLDoc.DocTypeEnum.dtUS1790Census
                mstrYear = "U.S. Federal Census Population Schedule - 1790"
            Case CBLDoc.DocTypeEnum.dtUS1800Census
                mstrYear = "U.S. Federal Census Population Schedule - 1800"
            Case CBLDoc.DocTypeEnum.dtUS1810Census
                mstrYear = "U.S. Federal Census Population Schedule - 1810"
            Case CBLDoc.DocTypeEnum.dtUS1820Census
                mstrYear = "U.S. Federal Census Population Schedule - 1820"
            Case CBLDoc.DocTypeEnum.dtUS1830Census
                mstrYear = "U.S. Federal Census Population Schedule - 1830"
            Case CBLDoc.DocTypeEnum.dtUS1840Census
                mstrYear = "U.S. Federal Census Population Schedule - 1840"
            Case CBLDoc.DocTypeEnum.dtUS1850Census
                mstrYear = "U.S. Federal Census Population Schedule - 1850"
            Case CBLDoc.DocTypeEnum.dtUS1850AgCensus
                mstrYear = "U.S. Federal Census – 1850 Agricultural Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1850ManCensus
                mstrYear = "U.S. Federal Census – 1850 Manufacturing Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1850MortCensus
                mstrYear = "U.S. Federal Census – 1850 Mortality Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1860AgCensus
                mstrYear = "U.S. Federal Census – 1860 Agricultural Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1860Census
                mstrYear = "U.S. Federal Census Population Schedule - 1860"
            Case CBLDoc.DocTypeEnum.dtUS1860ManCensus
                mstrYear = "U.S. Federal Census – 1860 Manufacturing Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1860MortCensus
                mstrYear = "U.S. Federal Census – 1860 Mortality Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1870AgCensus
                mstrYear = "U.S. Federal Census – 1870 Agricultural Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1870Census
                mstrYear = "U.S. Federal Census Population Schedule - 1870"
            Case CBLDoc.DocTypeEnum.dtUS1870ManCensus
                mstrYear = "U.S. Federal Census – 1870 Manufacturing Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1870MortCensus
                mstrYear = "U.S. Federal Census – 1870 Mortality Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1880AgCensus
                mstrYear = "U.S. Federal Census – 1880 Agricultural Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                mstrYear = "U.S. Federal Census - 1880 Defective, Dependent, and Deliquent Classes "
            Case CBLDoc.DocTypeEnum.dtUS1880Census
                mstrYear = "U.S. Federal Census Population Schedule - 1880 "
            Case CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1880ManCensus2
                mstrYear = "U.S. Federal Census – 1880 Manufacturing Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1880MortCensus
                mstrYear = "U.S. Federal Census – 1880 Mortality Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1885AgCensus
                mstrYear = "U.S. Federal Census – 1885 Agricultural Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1885Census
                mstrYear = "U.S. Federal Census Population Schedule - 1885 "
            Case CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                mstrYear = "U.S. Federal Census – 1885 Manufacturing Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1885MortCensus
                mstrYear = "U.S. Federal Census – 1885 Mortality Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1890Census
                mstrYear = "U.S. Federal Census Population Schedule - 1890 U.S. Special Veterans Schedule"
            Case CBLDoc.DocTypeEnum.dtUS1900Census
                mstrYear = "U.S. Federal Census Population Schedule - 1900"
            Case CBLDoc.DocTypeEnum.dtUS1910Census
                mstrYear = "U.S. Federal Census Population Schedule - 1910 "
            Case CBLDoc.DocTypeEnum.dtUS1920Census
                mstrYear = "U.S. Federal Census Population Schedule - 1920 "
            Case CBLDoc.DocTypeEnum.dtUS1930Census
                mstrYear = "U.S. Federal Census Population Schedule - 1930 "
            Case CBLDoc.DocTypeEnum.dtUS1940Census
                mstrYear = "U.S. Federal Census Population Schedule - 1940 "
        End Select
        Me.Text = mstrYear
        ' Shows the SD and ED boxes and their two labels for the 1880 to 1940 schedules; other
        ' types get no branch here, so their visibility is left as the designer set it.
        Select Case menmUSCensusType
            Case CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1880DDDCensus, CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1880MortCensus, _
            CBLDoc.DocTypeEnum.dtUS1890Census, CBLDoc.DocTypeEnum.dtUS1900Census, CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, CBLDoc.DocTypeEnum.dtUS1930Census, CBLDoc.DocTypeEnum.dtUS1885Census, _
            CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1885MortCensus, CBLDoc.DocTypeEnum.dtUS1885AgCensus, CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2, _
            CBLDoc.DocTypeEnum.dtUS1940Census
                txtSD.Visible = True
                txtED.Visible = True
                Label11.Visible = True
                Label13.Visible = True
        End Select

        ' Only the manufacturing schedules can link to businesses; LinkGrid reads
        ' radioBusiness.Enabled to decide whether it may switch to business mode.
        Select Case menmUSCensusType
            Case CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1870ManCensus, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, _
            CBLDoc.DocTypeEnum.dtUS1860ManCensus, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                radioBusiness.Enabled = True
            Case Else
                radioBusiness.Enabled = False
        End Select

    End Sub
#End Region

End Class
