' Edits one generic census document, either head-of-household or every-member, in a modal dialog,
' and manages the people linked to it through a Janus GridEX grid. ShowModal is the entry point.
' For an add it inserts a record straight away with an ID one above the current maximum, so that
' digital files, template links and people links have a document to attach to. For an update it
' loads the stored record and fills the controls. The record lives in mudtCensus, FormDataGet
' reads it from the controls and DataManage writes it, while mblnValueChange and menmActionType
' decide what the Closing handler does. Saving and deleting set both fields before closing, so
' Closing neither deletes a saved add nor asks again.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing
Imports System.IO
Imports System.Math
Imports System.Windows.Forms
Imports Janus.Windows
Imports Janus.Windows.GridEX

''' <summary>
''' Implements IEsourceHoster.OpenSource, so source editors can be opened from here and the source
''' combo reloaded and reselected after they close.
''' </summary>
Public Class frm0000All
    Implements IEsourceHoster

#Region "Constants"
    Private Const MODULE_NAME As String = "frm0000All"
#End Region

#Region "Variables"
    ''' <summary>
    ''' Holds the document ID as text. ShowModal stores the passed ID, so an add starts as "-1"
    ''' until DataManage replaces it with the newly allocated ID, and LinkGrid queries links with
    ''' this value.
    ''' </summary>
    Private mintDocumentID As String  ' The ID of the item currently being edited, as a string. When adding or "ID$" when editing
    ''' <summary>
    ''' Dirty flag read by the Closing handler, btnReport and DataManage. Closing also ORs in
    ''' DigitalFilesView.ValueChange, so both flags must be False for the form to close without a
    ''' prompt.
    ''' </summary>
    Public mblnValueChange As Boolean ' A flag indicating whether or not any of the values on this screen have been changed
    ''' <summary>
    ''' Current mode, and the Closing handler branches on it. A saved add is switched to atUpdate so
    ''' that closing does not delete the record inserted when the form opened.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd 'var to set actiontype
    ''' <summary>
    ''' The record being edited. FormDataGet writes control values into this same variable and
    ''' returns it, and DataManage receives it ByRef, so the ID it assigns on add ends up here.
    ''' </summary>
    Private mudtCensus As CBLDoc.Document   'Document structure
    ''' <summary>
    ''' Which generic census variant is open. It picks the window title and the detail form, and
    ''' through SensusTypeConvert it gives the document type used by the link calls.
    ''' </summary>
    Private menmAllCensusType As CBLDoc.DocTypeEnum   'Document structure type
    Private strImageFilePath As String  ' The filepath to the image being displayed
    Private mclsBLDict As New CBLDictionary
    Private mclsCensus As New CBLCensus
    Private mdsLinkToPeople As New DataSet
    ''' <summary>
    ''' Stays False until ShowModal has filled the form, so the radio button handlers ignore changes
    ''' made during setup.
    ''' </summary>
    Private mbFormLoaded As Boolean = False
    ''' <summary>
    ''' True once a detail form has been opened since the last radio switch. Together with
    ''' mintPrevDetailId it decides whether a previous detail ID is passed to the next detail form.
    ''' </summary>
    Private mblnWasOpened As Boolean
    ''' <summary>
    ''' ID of the last detail record opened from the grid. -1 means none, and unlinking that record
    ''' resets it to -1.
    ''' </summary>
    Private mintPrevDetailId As Integer = -1

#End Region


#Region "Form Data"

    ' ----------------------------- VARIABLES USED FOR COMBOS -------------------------
    Public mdsSource As New DataSet
    ''' <summary>
    ''' Each dictionary dataset is reloaded by ControlsInit and bound to its combo.
    ''' </summary>
    Public mdsCountry As New DataSet
    Public mdsCounty As New DataSet
    Public mdsCity As New DataSet
    Public mdsTownship As New DataSet
    Public mdsState As New DataSet
    Public mdsPlace3 As New DataSet
    ''' <summary>
    ''' Feeds both cboDistrict and cboDistrict2.
    ''' </summary>
    Public mdsDistrict As New DataSet
    Public mdsVillage As New DataSet
    '----------------------------------------------------------------------------------
#End Region

#Region "Method Data Grid Sort"
    ''' <summary>
    ''' Sort state for the link grid. The radio handlers clear clsSortKey and htCol before
    ''' rebinding.
    ''' </summary>
    Private clsSortKey As Janus.Windows.GridEX.GridEXSortKey
    Private enmSortOrder As Janus.Windows.GridEX.SortOrder
    Private intColIndex As Integer
    Private htCol As Hashtable
#End Region

#Region "Show Modal"
    ''' <summary>
    ''' For atAdd the controls are read into mudtCensus and, with the dirty flag forced True,
    ''' DataManage inserts the record at once, so LoadView, TemplateHandle and LinkGrid all work
    ''' against a real document ID. For atUpdate the record is loaded before ControlsInit and filled
    ''' after it, because setting SelectedValue only works once the combos are bound. atDelete
    ''' returns without showing the form.
    ''' </summary>
    Public Sub ShowModal(ByVal iActionType As frmMain.enmActionTypes, Optional ByVal iDocTypeEnum As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, Optional ByVal iDocumentID As Integer = -1, Optional ByVal iYear As String = "")

        ' For an add the default -1 gives "-1", which FormDataGet copies into the record ID before
        ' DataManage replaces it with the new one.
        mintDocumentID = CStr(iDocumentID)
        menmAllCensusType = iDocTypeEnum
        menmActionType = iActionType

        ' Attached here and detached in the Closing handler once the close goes ahead.
        AddHandlerToComboEditBox(Me, True)

        Select Case iActionType
            Case frmMain.enmActionTypes.atAdd
                ControlsInit()
                mudtCensus = FormDataGet()
                ' DataManage only inserts when the dirty flag is set, so it must be True at this
                ' point; the flag is recomputed after the Select.
                mblnValueChange = True
                ' mudtCensus is passed ByRef, so the ID set on Directory.ID is already in
                ' mudtCensus.ID when LoadView reads it on the next line.
                Call DataManage(CType(frmMain.enmActionTypes.atAdd, frmMain.enmActionTypes), mudtCensus)
                DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, picImage, mudtCensus.File)
                TemplateHandle()
                LinkGrid()

            Case frmMain.enmActionTypes.atUpdate
                Dim clsCensus As New CBLDoc
                mudtCensus = clsCensus.DocumentGet(menmAllCensusType, iDocumentID)
                ' Only picture attachments are kept on the loaded record. Any other file type is
                ' blanked, so FormDataGet and the Shown handler treat the record as having no
                ' file.
                If mudtCensus.FileType <> "Picture" Then
                    mudtCensus.File = ""
                    mudtCensus.FileType = ""
                End If
                ControlsInit()
                LinkGrid()
                DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, picImage, mudtCensus.File)
                FormDataFill((mudtCensus))
                mblnValueChange = False
            Case frmMain.enmActionTypes.atDelete
                Exit Sub
        End Select

        ' Setting the mode through the property also enables or disables the controls to match it.
        CurrentActionType = iActionType

        ' Without a template, an add starts clean, so closing without edits silently deletes the
        ' pre-inserted record. With a template, the inserted values count as changes, and closing
        ' asks before discarding them.
        If gblnUseTemplate AndAlso iActionType = frmMain.enmActionTypes.atAdd Then
            mblnValueChange = True
        Else
            mblnValueChange = False
        End If
        mbFormLoaded = True
        ' Blocks until the dialog closes; all saving and cleanup happen in the button and Closing
        ' handlers.
        Me.ShowDialog()
    End Sub
#End Region

#Region "Link grid"
    ''' <summary>
    ''' Rebinds the people grid to the links of the current document. LoadLayout runs first and
    ''' leaves CurrentLayout as Nothing unless a saved layout exists. So the default columns,
    ''' captions, the 0/1 Details check box and the Page, Line, Surname, Given Name sort are applied
    ''' only when no layout was saved. If the query returns no tables, the grid keeps its previous
    ''' binding.
    ''' </summary>
    Private Sub LinkGrid()
        Call LoadLayout()
        ' Passes the document type mapped by SensusTypeConvert, not menmAllCensusType, together
        ' with the text ID.
        mdsLinkToPeople = mclsCensus.CensusLinkDataGet(SensusTypeConvert(), mintDocumentID, "People")
        If mdsLinkToPeople.Tables.Count > 0 Then
            With grdLink
                .SetDataBinding(mdsLinkToPeople, mdsLinkToPeople.Tables(0).TableName)

                If .CurrentLayout Is Nothing Then
                    .RetrieveStructure()
                    ' The same list chooses the visible columns and, in matching order, receives
                    ' the new captions; for example, Birth/Baptism Date becomes Birth Date.
                    GridColumnsVisibilitySet(grdLink, "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                    GridColumnsHeaderSubstitute(grdLink, "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", _
                                                      "ID,Alt. ID,Page,Line,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                    ' Details is shown as a check box that stores 0 or 1; the double-click handler
                    ' reads this value.
                    .RootTable.Columns("Details").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1
                    SortGridByColumn(grdLink, "Page,Line,Surname,Given Name", Janus.Windows.GridEX.SortOrder.Ascending)
                    SetPeopleGridColumnWidth(grdLink, True, 2, "Line")
                End If

                ' Deselects the first selected item, so after a rebind no row appears chosen until
                ' a caller selects one.
                If .SelectedItems.Count <> 0 Then
                    .SelectedItems.Remove(.SelectedItems(0))
                End If

            End With
        End If

    End Sub
#End Region


#Region "Form Control"

    ''' <summary>
    ''' Setting the mode also toggles the form's controls. atDelete disables them all and then
    ''' re-enables only the cancel button. Values outside the three cases change nothing.
    ''' </summary>
    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            CurrentActionType = menmActionType
        End Get

        Set(ByVal Value As frmMain.enmActionTypes)
            Select Case Value
                Case frmMain.enmActionTypes.atAdd
                    menmActionType = frmMain.enmActionTypes.atAdd
                    FormControlsEnabled = True

                Case frmMain.enmActionTypes.atUpdate
                    menmActionType = frmMain.enmActionTypes.atUpdate
                    FormControlsEnabled = True

                Case frmMain.enmActionTypes.atDelete
                    menmActionType = frmMain.enmActionTypes.atDelete
                    FormControlsEnabled = False
                    btnCancel.Enabled = True
            End Select
        End Set

    End Property

    'Enables/disables all the controls on the form
    Private Property FormControlsEnabled() As Boolean
        Get
        End Get

        Set(ByVal Value As Boolean)

            Dim ctlThisControl As New Control
            ' Only the form's direct child controls are toggled; controls inside containers follow
            ' their container's Enabled state.
            For Each ctlThisControl In Me.Controls
                ctlThisControl.Enabled = Value

            Next

        End Set
    End Property

    ' NOTE: This procedure does not need to call the Methods Select/Save/GridColumnsDefault because
    ' it is not working with a grid. If you started a form without a grid, you can eliminate this
    ' step.
    Private Sub ControlsInit()

        ' Clear all controls
        MCommon.FormDataClear(Me)

        'Limits text entered by user into the search input box to 100 characters
        cboState.TextBox.MaxLength = 100
        ' Caps the typed text of each combo and the PFN box at 100 characters.
        cboVillage.TextBox.MaxLength = 100
        cboDistrict.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboTownship.TextBox.MaxLength = 100
        cboCounty.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100
        txtPersonalFileNo.MaxLength = 100
        cboDistrict2.TextBox.MaxLength = 100

        '----------------------------------- DICTIONARIES LOAD----------------------------------------------------------
        mdsSource = mclsBLDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
        ' Every dictionary is reloaded on each call, so ControlsInit must run before FormDataFill
        ' or TemplateHandle sets combo values.
        mdsCountry = mclsBLDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsCounty = mclsBLDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCity = mclsBLDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsTownship = mclsBLDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsState = mclsBLDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsDistrict = mclsBLDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmDistrict)
        mdsVillage = mclsBLDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmVillage)

        ' Each combo is given its dictionary dataset along with the ID column and display column
        ' named here.
        ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
        ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        ComboInit(cboCity, mdsCity, "CityID", "City")
        ComboInit(cboTownship, mdsTownship, "TownshipID", "Township")
        ComboInit(cboState, mdsState, "StateID", "State")
        ComboInit(cboDistrict, mdsDistrict, "DistrictID", "District")
        ' cboDistrict2 is bound to the same district list, and its value is stored as Place2ID.
        ComboInit(cboDistrict2, mdsDistrict, "DistrictID", "District")
        ComboInit(cboVillage, mdsVillage, "VillageID", "Village")

        ' --------------------------------------------------------------------------------------------------------------
        Select Case menmAllCensusType
            ' The window title follows the generic variant; other types keep the designer title.
            Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                Me.Text = "Generic Every Member"

            Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
                Me.Text = "Generic Head of Household"

        End Select

        radioBusiness.Enabled = False

    End Sub



#End Region

#Region "Form Handles"

    ''' <summary>
    ''' -1 tells OpenSource to open a blank source entry form instead of an existing source.
    ''' </summary>
    Private Sub cmdSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSource.Click
        OpenSource(-1)

    End Sub
#End Region

#Region "Button Handles"
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub
#End Region

#Region "Data Transfer"

    ''' <summary>
    ''' Builds a CSyncExport for this document and has it check the linked people in mdsLinkToPeople
    ''' against the record for vital-record updates. It is called after a save and after discarding
    ''' an add.
    ''' </summary>
    Private Sub UpdateVitals()

        Dim _clsUpdateVitals As New CSyncExport(CInt(mintDocumentID), CSyncExport.SyncExportType.Document, menmAllCensusType, Nothing, False, True, 0)

        _clsUpdateVitals.CheckVitalUpdates(mdsLinkToPeople, mudtCensus)
        _clsUpdateVitals = Nothing

    End Sub

    '  This procedure transfers data between the form and data access layer

    Private Sub DataManage(ByVal ActionType As frmMain.enmActionTypes, ByRef Directory As CBLDoc.Document)
        ' Add and update write only when mblnValueChange is set; delete always runs.
        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    Dim clsCensus As New CBLDoc
                    ' The new ID is one above the current maximum; for example, a highest ID of 41
                    ' gives 42. It is kept as text in mintDocumentID and as the record ID, and the
                    ' shared last-added ID is set after the insert.
                    mintDocumentID = CStr(clsCensus.MaxDocIDGet + 1)

                    Directory.ID = CInt(mintDocumentID)
                    clsCensus.DocumentManage(CType(frmMain.enmActionTypes.atAdd, frmMain.enmActionTypes), Directory)
                    MCommon.gintLastAddedRecordId = CInt(mintDocumentID)
                End If
            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    Dim clsCensus As New CBLDoc
                    clsCensus.DocumentManage(CType(frmMain.enmActionTypes.atUpdate, frmMain.enmActionTypes), Directory)
                End If
            Case frmMain.enmActionTypes.atDelete
                Dim clsCensus As New CBLDoc
                clsCensus.DocumentManage(CType(frmMain.enmActionTypes.atDelete, frmMain.enmActionTypes), Directory)
        End Select
    End Sub

    ''' <summary>
    ''' Copies the controls into mudtCensus and returns it. Each combo stores CInt of Nothing, which
    ''' is 0, when its text is empty, and otherwise CInt of its SelectedValue; FormDataFill turns 0
    ''' back into no selection. The dirty flag is set True at the end whatever was edited, so each
    ''' call leads DataManage to write.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Document

        mudtCensus.ID = CInt(mintDocumentID)

        ' PFN
        mudtCensus.PersonalFileID = txtPersonalFileNo.Text

        mudtCensus.Description = txtDescription.Text

        ' Year 
        mudtCensus.Year = txtYear.Text

        ' Country
        mudtCensus.CountryID = CInt(IIf(cboCountry.Text.Length = 0, Nothing, cboCountry.SelectedValue))

        ' City
        mudtCensus.CityID = CInt(IIf(cboCity.Text.Length = 0, Nothing, cboCity.SelectedValue))

        ' Township
        mudtCensus.TownshipID = CInt(IIf(cboTownship.Text.Length = 0, Nothing, cboTownship.SelectedValue))

        ' Source
        mudtCensus.TitleID = CInt(IIf(cboSource.Text.Length = 0, Nothing, cboSource.SelectedValue))

        ' State
        mudtCensus.StateID = CInt(IIf(cboState.Text.Length = 0, Nothing, cboState.SelectedValue))

        ' County
        mudtCensus.CountyID = CInt(IIf(cboCounty.Text.Length = 0, Nothing, cboCounty.SelectedValue))

        ' District 
        mudtCensus.DistrictID = CInt(IIf(cboDistrict.Text.Length = 0, Nothing, cboDistrict.SelectedValue))

        ' Place 2
        mudtCensus.Place2ID = CInt(IIf(cboDistrict2.Text.Length = 0, Nothing, cboDistrict2.SelectedValue))

        ' Village
        mudtCensus.VillageID = CInt(IIf(cboVillage.Text.Length = 0, Nothing, cboVillage.SelectedValue))


        ' Record Type
        mudtCensus.DocumentTypeID = menmAllCensusType

        ' Comparing before the assignment detects an image picked or removed in the digital files
        ' view.
        If mudtCensus.File <> DigitalFilesView.PreferredImage Then mblnValueChange = True
        mudtCensus.File = DigitalFilesView.PreferredImage
        ' FileType is only set here, never cleared; an empty file keeps whatever type the record
        ' already had.
        If Not String.IsNullOrEmpty(mudtCensus.File) Then
            mudtCensus.FileType = "Picture"
        End If

        ' Thumbnail
        Try
            ' A thumbnail of size 100 is made only for a picture file that exists. A failure is
            ' reported, and the save continues without a new thumbnail.
            If mudtCensus.FileType = "Picture" And File.Exists(mudtCensus.File) Then
                mudtCensus.Thumbnail = cDBImage.CreateThumbnailBytes(mudtCensus.File, 100)
            End If
        Catch ex As Exception
            MsgBox("Image file '" & mudtCensus.File & "' is inaccessible or wrong format.")
        End Try


        ' Stamps the date without time and the current user on every read.
        mudtCensus.UpdateDate = Now.Date
        mudtCensus.UpdatedBy = gstrUserName
        mblnValueChange = True  ' to ensure title field is updated

        Return mudtCensus

    End Function

#End Region

#Region "Exit btn handles"
    ''' <summary>
    ''' Saves and closes. Two optional checks from ghtSettings can stop the save: an empty PFN, and
    ''' a PFN that GetPFNCount reports as already used. Each check lets the user go on or return to
    ''' the form. The mode is switched to atUpdate before saving, so the Closing handler does not
    ''' delete an added record, and with both dirty flags cleared it does not ask to save again.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim enmActionTypes As frmMain.enmActionTypes = menmActionType
        Try

            ' A deleted record has nothing to save.
            If menmActionType = frmMain.enmActionTypes.atDelete Then Exit Sub ' Do nothing

            ' Warning for the absence of entry

            If CBool(ghtSettings("Warn for missing PFN")) AndAlso txtPersonalFileNo.Text = "" Then
                Dim result As DialogResult
                result = MessageBox.Show("Warning:  You have not entered a Personal File #." & vbCrLf & "Do you want to save the record without any value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                If result = DialogResult.No Then
                    Exit Sub
                End If
            End If
            ' Warning for duplicate entry or unique constraint
            If CBool(ghtSettings("Warn for dupl PFN")) Then
                Dim intCriteria As Integer = 0
                If menmActionType = frmMain.enmActionTypes.atUpdate Then intCriteria = 1
                Dim clsCensus As New CBLDoc
                ' Passes the trimmed entered PFN and the PFN currently held on the record; any
                ' count above zero raises the warning.
                Dim intCount As Integer = clsCensus.GetPFNCount(txtPersonalFileNo.Text.Trim, mudtCensus.PersonalFileID)
                If intCount > 0 Then
                    Dim result As DialogResult
                    result = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & vbCrLf & "Do you want to save the record with the duplicate value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    If result = DialogResult.No Then
                        Exit Sub
                    End If
                End If

            End If

            ' No warnings, new bd insertion
            SaveLayout()
            menmActionType = frmMain.enmActionTypes.atUpdate
            ' For a new record this updates the row that ShowModal already inserted.
            Call DataManage(menmActionType, FormDataGet())
            ' Runs after the write, so the vital-record check sees the saved values.
            Call UpdateVitals()

            mblnValueChange = False
            ' Both flags are cleared because Closing combines them.
            DigitalFilesView.ValueChange = False
            Me.Close()

        Catch ex As OleDbException
            ' Database errors get the same message as other errors; both name the failing method
            ' from TargetSite.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Lets the user pick people in frmLink and links each one to this document. LinkIDs is a
    ''' comma-separated list; for example, "12,15" links people 12 and 15 and then selects the row
    ''' for 12. Converting each entry through CInt makes a non-numeric entry raise an error, which
    ''' the Catch reports after any earlier entries have already been linked.
    ''' </summary>
    Private Sub btnLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLink.Click

        Dim arrIDsToUnlink As String() = Nothing
        Try
            Dim frmLinkToForm As New frmLink
            Dim clsCommon As New CBLCommon
            Dim clsCensus As New CBLCensus

            Dim dsReturnedIDs As DataSet = clsCommon.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing)
            frmLinkToForm.ShowModal(dsReturnedIDs, "", "", "People")

            If frmLinkToForm.LinkIDs.Length > 0 Then

                arrIDsToUnlink = frmLinkToForm.LinkIDs.Split(CChar(","))

                Dim strNewDetailId As String
                For Each strNewDetailId In arrIDsToUnlink

                    ' -1 is passed as the detail ID argument here, while btnNew passes a variable
                    ' in that position.
                    Dim intResult As Integer = clsCensus.CensusLink(SensusTypeConvert, CStr(mudtCensus.ID), CStr(CInt(strNewDetailId)), "People", -1)

                Next

            End If
            LinkGrid()

            ' arrIDsToUnlink is only filled under this same test, so index 0 exists here.
            If (frmLinkToForm.LinkIDs.Length > 0) Then
                Dim r As GridEXRow
                For Each r In grdLink.GetRows()
                    If r.Cells("PersonID").Value = arrIDsToUnlink(0) Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(r.Position)
                        grdLink.Row = r.Position
                        Exit For
                    End If
                Next
                grdLink.Select()
            End If

            frmLinkToForm.Dispose()
            frmLinkToForm = Nothing

            dsReturnedIDs.Dispose()
            dsReturnedIDs = Nothing

            clsCensus = Nothing
            clsCommon = Nothing

            GC.Collect()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
             ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

#Region "Data Fill"
    ''' <summary>
    ''' Puts a loaded record into the controls and needs the combos bound by ControlsInit first. A
    ''' stored ID of 0 means no value and clears the combo selection. The last-update line is shown
    ''' only when the record names who updated it.
    ''' </summary>
    Private Sub FormDataFill(ByVal Directory As CBLDoc.Document)
        txtPersonalFileNo.Text = Directory.PersonalFileID
        txtDescription.Text = Directory.Description
        ' Year 
        txtYear.Text = Directory.Year

        ' Country
        cboCountry.SelectedValue = IIf(Directory.CountryID = 0, Nothing, Directory.CountryID)

        ' City
        cboCity.SelectedValue = IIf(Directory.CityID = 0, Nothing, Directory.CityID)

        ' Source 
        cboSource.SelectedValue = IIf(Directory.TitleID = 0, Nothing, Directory.TitleID)

        ' State 
        cboState.SelectedValue = IIf(Directory.StateID = 0, Nothing, Directory.StateID)

        ' County 
        cboCounty.SelectedValue = IIf(Directory.CountyID = 0, Nothing, Directory.CountyID)

        ' Township 
        cboTownship.SelectedValue = IIf(Directory.TownshipID = 0, Nothing, Directory.TownshipID)

        ' District 
        cboDistrict.SelectedValue = IIf(Directory.DistrictID = 0, Nothing, Directory.DistrictID)

        ' District 2 
        cboDistrict2.SelectedValue = IIf(Directory.Place2ID = 0, Nothing, Directory.Place2ID)

        ' Village
        cboVillage.SelectedValue = IIf(Directory.VillageID = 0, Nothing, Directory.VillageID)

        ' Update info
        If Directory.UpdatedBy.Length > 0 Then
            lblUpdated.Text = "Last Updated By: " & Directory.UpdatedBy & " " & Directory.UpdateDate
        End If
    End Sub

    ''' <summary>
    ''' Besides clearing the controls, drops the displayed picture.
    ''' </summary>
    Public Sub FormDataClear()
        MCommon.FormDataClear(Me)
        picImage.Image = Nothing
    End Sub

#End Region

#Region "Unlink btn handles"
    ''' <summary>
    ''' Unlinks the selected grid row by its link ID and rebinds the grid; with no selection nothing
    ''' happens.
    ''' </summary>
    Private Sub btnUnlink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUnlink.Click
        Try
            Dim clsCommon As New CBLCommon
            Dim clsCensus As New CBLCensus
            Dim dsReturnedIDs As New DataSet

            ' Security check
            If grdLink.SelectedItems.Count = 0 Then Exit Sub

            Dim intLinkID As Integer = CInt(grdLink.GetRow().Cells("ID").Value)
            ' Forgetting the remembered detail when it is unlinked stops a later detail form from
            ' receiving a removed record as its previous one.
            If mintPrevDetailId = intLinkID Then mintPrevDetailId = -1
            Dim intResult As Integer = clsCensus.CensusUnLink(menmAllCensusType, intLinkID)

            LinkGrid()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
             ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Unlinks by link ID using the mapped document type, then refreshes the grid.
    ''' </summary>
    Private Sub UnLinkSet(ByVal iIDLinkUnLink As Integer)

        Try
            Dim clsCommon As New CBLCommon
            Dim clsCensus As New CBLCensus
            Dim dsReturnedIDs As New DataSet

            Dim intResult As Integer = clsCensus.CensusUnLink(SensusTypeConvert, iIDLinkUnLink)

            LinkGrid()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
             ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


    ''' <summary>
    ''' Deletes the record after confirmation. The digital file list is cleared first. Then the
    ''' dirty flag is cleared and the mode set to atDelete, so the Closing handler matches neither
    ''' branch and closes without prompting or deleting again.
    ''' </summary>
    Private Sub btnDeleteSensus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MsgBox("You are about to delete this census record and all linked records. Continue?", MsgBoxStyle.YesNo, "Delete?") = MsgBoxResult.Yes Then
                DigitalFilesView.ClearList()
                Call DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)   ' delete everything linked to this source

                mblnValueChange = False
                FormDataClear()
                CurrentActionType = frmMain.enmActionTypes.atDelete
                Me.Close()


            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
             ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub
#End Region

#Region "Form Closing"
    ''' <summary>
    ''' Decides what happens to the record whenever the dialog closes. In update mode with changes
    ''' it offers to save and repeats the PFN checks; a No to either warning cancels the close. In
    ''' add mode a changed form asks whether to discard: Yes deletes the inserted record and
    ''' refreshes vitals, No cancels the close. An unchanged add is deleted silently, since
    ''' ShowModal inserted it up front. Delete mode does nothing.
    ''' </summary>
    Private Sub frm0000All_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Digital file edits count as changes too.
            mblnValueChange = mblnValueChange Or DigitalFilesView.ValueChange
            Dim result As DialogResult
            If menmActionType = frmMain.enmActionTypes.atUpdate Then   ' update

                If mblnValueChange Then

                    ' Answering No here closes the form without saving.
                    If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Unsaved Data") = MsgBoxResult.Yes Then
                        ' Warning for the absence of entry
                        If CBool(ghtSettings("Warn for missing PFN")) AndAlso txtPersonalFileNo.Text = "" Then
                            result = MessageBox.Show("Warning:  You have not entered a Personal File #." & vbCrLf & "Do you want to save the record without any value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                            If result = DialogResult.No Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                        ' Warning for duplicate entry or unique constraint
                        If CBool(ghtSettings("Warn for dupl PFN")) Then
                            Dim clsCensus As New CBLDoc
                            Dim intCount As Integer = clsCensus.GetPFNCount(txtPersonalFileNo.Text.Trim, mudtCensus.PersonalFileID)
                            If intCount > 0 Then
                                result = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & vbCrLf & "Do you want to save the record with the duplicate value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                If result = DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If

                        End If
                        ' No warnings, new bd insertion
                        SaveLayout()
                        Call DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet()) ' If it is added instantly - update, otherwise - ask whether to save the data
                    End If

                End If

            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange = True Then   ' add new with changing data
                ' Yes deletes the record inserted when the form opened, after clearing its file
                ' list.
                If MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then 'delete all
                    DigitalFilesView.ClearList()
                    Call DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                    Call UpdateVitals()  ' all linked records are deleted, update vital with mintpersonID
                Else
                    e.Cancel = True
                End If
            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange = False Then    'add new without changing data
                ' An untouched add removes its pre-inserted record without asking.
                Call DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
            End If

            ' Removing handlers from ComboEditBoxes
            If Not e.Cancel Then
                ' Handlers are detached only when the close goes ahead, because a cancelled close
                ' leaves the form in use.
                AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As OleDbException
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub


#End Region

#Region "Grid dblclick"
    ''' <summary>
    ''' Opens the detail form for the selected link: frm1840Detail for head-of-household and
    ''' frm1900Detail for every-member. A previous detail ID is passed only when the row's Details
    ''' box is unchecked, a different detail was opened earlier, and FillDetails, which is called
    ''' only when the other conditions hold, returns True. Otherwise -1 is passed. Afterwards the
    ''' opened ID is remembered and the grid is rebound.
    ''' </summary>
    Private Sub grdLink_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLink.DoubleClick, ToolStripMenuItemEdit.Click
        Try
            Dim intPreviousRecordID As Integer = -1
            Dim blnPrevPersonUpdate As Boolean = False
            ' Needs at least one row and a current row.
            If grdLink.RowCount > 0 And Not grdLink.GetRow Is Nothing Then
                Dim intLinkID As Integer = grdLink.GetRow().Cells("ID").Value

                Dim strFullName As String = (grdLink.GetRow().Cells("Given Name").Value & Space(1) & grdLink.GetRow().Cells("Surname").Value)

                ' A Details value of 0, meaning unchecked, gives True.
                blnPrevPersonUpdate = Not CBool(grdLink.GetRow().Cells("Details").Value)
                If blnPrevPersonUpdate AndAlso intLinkID <> mintPrevDetailId AndAlso mblnWasOpened AndAlso FillDetails() Then
                    intPreviousRecordID = mintPrevDetailId
                End If
                Select Case menmAllCensusType
                    Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
                        Dim frmDetail As New frm1840Detail
                        frmDetail.Text = strFullName
                        frmDetail.txtYear.Enabled = True
                        frmDetail.ShowModal(Me, intLinkID, intPreviousRecordID)
                    Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                        Dim frmDetail As New frm1900Detail
                        frmDetail.Text = strFullName
                        frmDetail.txtYear.Enabled = True
                        frmDetail.ShowModal(Me, intLinkID, intPreviousRecordID)

                End Select
                mblnWasOpened = True
                mintPrevDetailId = intLinkID
                LinkGrid()
                ' After the rebind, the first row becomes current.
                grdLink.Row = 0
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
             ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

#Region "Link to State/Prov Dictionary"

    ''' <summary>
    ''' Maps the generic variant to the document type passed to the census link calls:
    ''' head-of-household to dtUS1840Census and every-member to dtUS1900Census. Any other value only
    ''' shows its number in a message box.
    ''' </summary>
    Private Function SensusTypeConvert() As CBLDoc.DocTypeEnum
        Select Case menmAllCensusType
            Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
                Return CBLDoc.DocTypeEnum.dtUS1840Census

            Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                Return CBLDoc.DocTypeEnum.dtUS1900Census

            Case Else

                MsgBox("menmAllCensusType = " & CStr(menmAllCensusType))

        End Select
    End Function

    Private Function TableNameGet() As String

        Select Case menmAllCensusType
            Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
                Return "tblPeopleFileLinkUSCensus_A"

            Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                Return "tblPeopleFileLinkUSCensus_C"

            Case Else

                MsgBox("menmAllCensusType = " & CStr(menmAllCensusType))

        End Select

    End Function

#End Region

#Region "form Activation Handles"
    ''' <summary>
    ''' When gblnUseTemplate is on, applies the global template to a new record: its digital files,
    ''' PFN, source and linked people. The links use mudtCensus.ID, so this must run after
    ''' DataManage has inserted the record. The dirty flag is set either way, though ShowModal
    ''' recomputes it afterwards.
    ''' </summary>
    Private Sub TemplateHandle()

        If gblnUseTemplate Then
            DigitalFilesView.InsertCollection(gcollectTemplateDigitalFiles)
            txtPersonalFileNo.Text = gstrTemplatePersonalFileID
            cboSource.SelectedValue = IIf(gintTemplateSourceID = 0, Nothing, gintTemplateSourceID)     ' Source
            Dim clsCensus As New CBLCensus
            If gaintTemplateLinkedPeople IsNot Nothing Then
                For Each intTemplateLinkedPeople As Integer In gaintTemplateLinkedPeople
                    Dim iResult = clsCensus.CensusLink(SensusTypeConvert(), CStr(mudtCensus.ID), CStr(intTemplateLinkedPeople), "People", -1)
                Next
            End If
        End If
        mblnValueChange = True

    End Sub

#End Region

#Region "btnReport Click"
    ''' <summary>
    ''' Saves pending changes, then shows the census report for this record. After a save the mode
    ''' becomes atUpdate, so closing later does not delete an added record. The dirty flag is
    ''' cleared after the optional save.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            If mblnValueChange Then
                menmActionType = frmMain.enmActionTypes.atUpdate
                DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet())
            End If
            mblnValueChange = False
            Me.Cursor = Cursors.WaitCursor

            Dim frmReport As New frmReportView
            frmReport.ShowCensusReport(mudtCensus.ID, mudtCensus.DocumentTypeID, "", frmReportView.ReportTypeEnum.Person)
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
             ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region

#Region "BtnNew"
    ''' <summary>
    ''' Creates an empty person, links it to this document and opens the detail form with
    ''' RequireName set. The person's ID is one above the current maximum. On OK, the name entered
    ''' in the detail form is copied to the person and saved. On any other result, the link and the
    ''' person are removed, so no blank person is left behind. The grid is then rebound and the new
    ''' detail row selected.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click, ToolStripMenuItemNew.Click
        Try
            Dim clsCommon As New CBLCommon
            Dim clsLink As New CBLLink
            Dim clsPeople As New CBLPeople
            Dim cblBusiness As New CBLBusiness

            Dim strFullName As String
            Dim intPreviousRecordID As Integer = -1
            Dim intNewDetailId As Integer

            Dim dudtPerson As New CBLPeople.Person
            dudtPerson.Surname = ""
            dudtPerson.Given = ""
            dudtPerson.Prefix = ""
            dudtPerson.Suffix = ""

            dudtPerson.PersonID = CStr(clsPeople.MaxIDGet + 1)
            dudtPerson.UpdateDate = Date.Now.Date
            dudtPerson.UpdatedBy = gstrUserName

            clsPeople.PersonAdd(dudtPerson)
            ' intNewDetailId is passed as the last argument and is then used as the detail record
            ' ID for the detail form, the unlink on cancel and the row search.
            Dim iResult = mclsCensus.CensusLink(SensusTypeConvert(), CStr(mudtCensus.ID), dudtPerson.PersonID, "People", intNewDetailId)

            strFullName = "New Person (Census)"
            ' Same previous-record rule as the double-click handler, without the Details check.
            If intNewDetailId <> mintPrevDetailId AndAlso mblnWasOpened AndAlso FillDetails() Then
                intPreviousRecordID = mintPrevDetailId
            End If
            Select Case menmAllCensusType
                Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
                    Dim frmDetail As New frm1840Detail
                    frmDetail.Text = strFullName
                    frmDetail.RequireName = True
                    frmDetail.txtYear.Enabled = True
                    frmDetail.ShowModal(Me, intNewDetailId, intPreviousRecordID)
                    frmDetail.RequireName = False
                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        ' get user input
                        dudtPerson.Surname = frmDetail.DetailData.Surname
                        dudtPerson.Given = frmDetail.DetailData.GivenName

                        ' update new person
                        clsPeople.PersonUpdate(dudtPerson)
                        mblnWasOpened = True
                        ' The confirmed detail becomes the remembered previous one for the next
                        ' detail form.
                        mintPrevDetailId = intNewDetailId
                    Else
                        'delete created link and a person
                        iResult = mclsCensus.CensusUnLink(menmAllCensusType, intNewDetailId)
                        clsPeople.PersonDelete(dudtPerson.PersonID)
                    End If

                Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                    Dim frmDetail As New frm1900Detail
                    frmDetail.Text = strFullName
                    frmDetail.RequireName = True
                    frmDetail.txtYear.Enabled = True
                    frmDetail.ShowModal(Me, intNewDetailId, intPreviousRecordID)
                    frmDetail.RequireName = False
                    If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        ' get user input
                        dudtPerson.Surname = frmDetail.DetailData.Surname
                        dudtPerson.Given = frmDetail.DetailData.GivenName

                        ' update new person
                        clsPeople.PersonUpdate(dudtPerson)
                        mblnWasOpened = True
                        mintPrevDetailId = intNewDetailId
                    Else
                        'delete created link and a person
                        iResult = mclsCensus.CensusUnLink(menmAllCensusType, intNewDetailId)
                        clsPeople.PersonDelete(dudtPerson.PersonID)
                    End If
            End Select

            LinkGrid()
            Dim r As GridEXRow
            For Each r In grdLink.GetRows()
                If r.Cells("ID").Value = intNewDetailId Then
                    grdLink.SelectedItems.Clear()
                    grdLink.SelectedItems.Add(r.Position)
                    grdLink.Row = r.Position
                    Exit For
                End If
            Next
            ' Focus moves to the grid so the selected row is highlighted as active.
            grdLink.Select()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
             ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

#Region "BtnLink"
    ''' <summary>
    ''' Runs only after the form has loaded. Switching the link view saves the current grid layout,
    ''' forgets the last opened detail and the sort state, and rebinds the grid.
    ''' </summary>
    Private Sub radioPeople_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioPeople.CheckedChanged
        If mbFormLoaded Then
            If radioPeople.Checked Then 'let's just make sure we've checked it!
                SaveLayout()
                mblnWasOpened = False
                clsSortKey = Nothing
                htCol = Nothing
                LinkGrid()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the people option when this option is checked after load.
    ''' </summary>
    Private Sub radioBusiness_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioBusiness.CheckedChanged
        If mbFormLoaded Then
            If radioBusiness.Checked Then 'let's just make sure we've checked it!
                SaveLayout()
                mblnWasOpened = False
                clsSortKey = Nothing
                htCol = Nothing
                LinkGrid()
            End If
        End If
    End Sub

#End Region

#Region "Display the stored image on load"
    ''' <summary>
    ''' Shows the stored picture once the form is visible; ShowModal has already blanked non-picture
    ''' files on update.
    ''' </summary>
    Private Sub frm0000All_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not String.IsNullOrEmpty(mudtCensus.File) And mudtCensus.FileType = "Picture" Then
            DigitalFilesView.PictureShow(mudtCensus.File)
        End If
    End Sub
#End Region

#Region "Grid Layout Save/Load"

    ''' <summary>
    ''' Stores the grid layout in ghtSettings, encoded with EncodeXMLString, under one key shared by
    ''' both census variants; LoadLayout decodes the same key. An existing entry is removed and the
    ''' settings saved before the new value is added.
    ''' </summary>
    Private Sub SaveLayout()
        ClearLinkSettings()
        Dim strTitle As String = "LinkGrid All Censuses"
        Dim strCurrentLayout As String = grdLink.GetLayout.LayoutString
        If ghtSettings.ContainsKey(strTitle) Then
            ghtSettings.Remove(strTitle)
            SettingsSave(ghtSettings)
        End If
        strCurrentLayout = EncodeXMLString(strCurrentLayout)
        ghtSettings.Add(strTitle, strCurrentLayout)

    End Sub

    ''' <summary>
    ''' Resets CurrentLayout first, so LinkGrid's Nothing test tells whether a saved layout was
    ''' applied. An empty stored string counts as no layout. The grid behaviour settings that follow
    ''' are applied on every call, whatever the layout.
    ''' </summary>
    Private Sub LoadLayout()
        grdLink.CurrentLayout = Nothing
        Dim strTitle As String = "LinkGrid All Censuses"
        If strTitle <> "" AndAlso (ghtSettings.ContainsKey(strTitle)) Then
            Dim strCurrentLayout As String
            strCurrentLayout = CType(ghtSettings(strTitle), String)
            If strCurrentLayout <> "" Then
                strCurrentLayout = DecodeXMLString(strCurrentLayout)
                ' Create layout
                Dim glyTemp As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
                glyTemp.LayoutString = strCurrentLayout

                ' Apply layout
                grdLink.Layouts.Clear()
                grdLink.Layouts.Add(glyTemp)
                grdLink.CurrentLayout = glyTemp
            End If
        End If
        grdLink.CellToolTip = CellToolTip.Disable
        grdLink.GroupByBoxVisible = False
        grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        grdLink.HideSelection = HideSelection.HighlightInactive
        grdLink.TabKeyBehavior = TabKeyBehavior.ColumnNavigation

    End Sub


#End Region

#Region "Open Source related to IE behavior"

    ''' <summary>
    ''' With -1, opens a blank source entry form. Otherwise it reads the source's DocumentTypeID
    ''' with qrySourceGetByID and opens the matching editor in update mode. A type of 0 becomes 97,
    ''' which opens frmSourceRegister, and types outside 95 to 102 open nothing. When the editor
    ''' reports IsClosedOK, the source list is reloaded and the source reselected, so edits show in
    ''' the combo.
    ''' </summary>
    Public Sub OpenSource(ByVal iID As Object) Implements IEsourceHoster.OpenSource
        Try
            Dim iSourceID As Integer = CInt(iID)
            If iSourceID = -1 Then
                Dim frmEntry As New frmSources
                frmEntry.ShowModal(iSourceID)
                If iSourceID > -1 Then
                    mdsSource = mclsBLDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    cboSource.SelectedValue = iSourceID
                End If
            Else
                Dim blnShowDisaster As Boolean = False
                Dim lngSelectedSourceID As Long = CLng(iSourceID)
                ' The shared command's parameters are cleared first, so values from earlier
                ' queries are not sent with this one.
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Dim arParameters As New ArrayList
                Dim Parameter As OleDbParameter
                Parameter = New OleDbParameter("SourceID", iSourceID)
                arParameters.Add(Parameter)
                Dim dsSource As DataSet = CType(gclsDAClooz.SPExecute("qrySourceGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, arParameters), DataSet)
                ' Reading Rows(0) throws if the source has no row; the Catch reports it.
                Dim lngDocumentTypeID As Long = CLng(dsSource.Tables(0).Rows(0).Item("DocumentTypeID"))
                If lngDocumentTypeID = 0 Then
                    ' Using the default book type
                    lngDocumentTypeID = 97
                End If
                Select Case lngDocumentTypeID
                    ' book detail window
                    Case 95 To 102
                        Select Case lngDocumentTypeID
                            Case 95
                                ' Book
                                Dim frmEntry As New frmSourceBook
                                frmEntry.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocumentTypeID), CStr(lngSelectedSourceID), 0, True)
                                blnShowDisaster = frmEntry.IsClosedOK
                            Case 96
                                ' Certificate
                                Dim frmEntry As New frmSourceCertificate
                                frmEntry.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocumentTypeID), CStr(lngSelectedSourceID), 0, True)
                                blnShowDisaster = frmEntry.IsClosedOK
                            Case 97
                                ' Church Register
                                Dim frmEntry As New frmSourceRegister
                                frmEntry.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocumentTypeID), CStr(lngSelectedSourceID), 0, True)
                                blnShowDisaster = frmEntry.IsClosedOK
                            ' Types 97, 98 and 101 all use frmSourceRegister and differ only in
                            ' the type ID passed in.
                            Case 98
                                ' CR Baptism (almost hidden)
                                Dim frmEntry As New frmSourceRegister
                                frmEntry.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocumentTypeID), CStr(lngSelectedSourceID), 0, True)
                                blnShowDisaster = frmEntry.IsClosedOK
                            Case 101
                                ' Generic Register (almost hidden)
                                Dim frmEntry As New frmSourceRegister
                                frmEntry.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocumentTypeID), CStr(lngSelectedSourceID), 0, True)
                                blnShowDisaster = frmEntry.IsClosedOK
                            Case 99
                                ' Journal
                                Dim frmEntry As New frmSourceJournal
                                frmEntry.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocumentTypeID), CStr(lngSelectedSourceID), 0, True)
                                blnShowDisaster = frmEntry.IsClosedOK
                            Case 100
                                ' Newspaper
                                Dim frmEntry As New frmSourceNewspaper
                                frmEntry.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocumentTypeID), CStr(lngSelectedSourceID), 0, True)
                                blnShowDisaster = frmEntry.IsClosedOK
                            Case 102
                                ' Website
                                Dim frmEntry As New frmSourceWeb
                                frmEntry.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(lngDocumentTypeID), CStr(lngSelectedSourceID), 0, True)
                                blnShowDisaster = frmEntry.IsClosedOK
                        End Select
                End Select
                ' The combo refresh depends on the editor closing with OK.
                If blnShowDisaster And lngSelectedSourceID > -1 Then
                    mdsSource = mclsBLDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    cboSource.SelectedValue = iSourceID
                End If
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
             ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Moves focus to the description box when its tab becomes selected.
    ''' </summary>
    Private Sub uitabFileDesc_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabFileDesc.SelectedTabChanged
        If uitabDesc.Selected = True Then
            txtDescription.Focus()
        End If
    End Sub
End Class
