' Edits one Norwegian census document and the people linked to it, in a 1801, 1865, 1875 or 1900
' variant chosen by the document type passed to ShowModal. ShowModal loads or creates the record,
' binds the place and source combos and shows the dialog. FormDataGet and FormDataFill move values
' between the controls and the shared mudtCensus record, and DataManage stores it through CBLDoc.
' LinkGrid reloads the link grid after every link, unlink, new-person or detail action, and the
' grid layout is kept in the global settings table. In add mode the record is inserted as soon as
' the form opens, so links can use its ID, and Form_Closing deletes it again when the user
' discards or changes nothing.
Option Explicit On

Imports System.Data.OleDb
Imports System.Collections
Imports System

''' <summary>
''' Implements IEsourceHoster, so other code can ask this form to open a source through OpenSource.
''' </summary>
Public Class frmNorwayCensus
    Implements IEsourceHoster

#Region "Local Var's"
    ''' <summary>
    ''' Key of the census document. It is -1 when ShowModal gets no ID; in add mode DataManage
    ''' replaces it with the highest document ID plus one. Link queries and UpdateVitals use it as
    ''' their key.
    ''' </summary>
    Private mintDocumentID As Integer
    ''' <summary>
    ''' Starts as add. btnExit and btnReport switch it to update after saving, so Form_Closing then
    ''' treats the record as existing rather than deleting it.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    ''' <summary>
    ''' Working copy of the document record. FormDataGet writes the controls into it and returns it,
    ''' so every save and delete goes through this one value.
    ''' </summary>
    Private mudtCensus As CBLDoc.Document
    ''' <summary>
    ''' Unsaved-change flag. DataManage writes an add or update only while it is True, and
    ''' Form_Closing uses it to decide whether to prompt, save, discard or delete.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Census data access used by LinkGrid and btnNew to read and create person links for the
    ''' current census type.
    ''' </summary>
    Private mclsCensus As New CBLCensus
    '==========================
    ' Link Grid Vars
    '==========================
    Private mdsLinkToBusiness As New DataSet
    ''' <summary>
    ''' Result of the last LinkGrid query. It is bound to the grid and also handed to UpdateVitals,
    ''' so vitals are checked against the grid as last loaded.
    ''' </summary>
    Private mdsLinkToPeople As New DataSet
    ''' <summary>
    ''' People or business link mode, switched by the radio buttons. ControlsInit disables the
    ''' business button, so the form normally stays in people mode.
    ''' </summary>
    Private menmGridMode As CBLLink.LinkTypeEnum = CBLLink.LinkTypeEnum.ltDocumentToPeople
    '==========================
    Private mstrYear As String
    ''' <summary>
    ''' Census variant for this form. It selects the caption suffix, the Year stored on the record,
    ''' the detail form opened for a row, and the census link tables.
    ''' </summary>
    Private menmNRWCensusType, menmGRCensusType As CBLDoc.DocTypeEnum
    ''' <summary>
    ''' True once a detail dialog has been opened since the last grid-mode switch. Together with
    ''' mintPrevDetailId it decides when FillDetails is consulted before opening the next detail
    ''' dialog.
    ''' </summary>
    Private mblnWasOpened As Boolean
    ''' <summary>
    ''' Detail ID of the last detail dialog that was opened, or -1 for none. btnUnLink resets it
    ''' when that row is unlinked, so a removed ID is not handed to a later dialog.
    ''' </summary>
    Private mintPrevDetailId As Integer = -1
    ''' <summary>
    ''' Set only just before ShowDialog, so radio CheckedChanged events raised while controls are
    ''' initialised are ignored.
    ''' </summary>
    Private mbFormLoaded As Boolean = False
    '==========================
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Dictionary lists for the combos, reloaded on each ControlsInit. mdsParish feeds both the
    ''' parish and the sub-parish combo.
    ''' </summary>
    Public mdsCounty, mdsCity, mdsFarm, mdsParish, mdsTownship, mdsSource, mdsDistrict As New DataSet
    ''' <summary>
    ''' Grid sort and column state. Both radio handlers clear the sort key and the column table when
    ''' the link mode changes.
    ''' </summary>
    Private clsSortKey As Janus.Windows.GridEX.GridEXSortKey
    Private enmSortOrder As Janus.Windows.GridEX.SortOrder
    Private intColIndex As Integer
    Private htCol As Hashtable
#End Region

#Region "Form Level Handlers"
    ''' <summary>
    ''' Entry point. Add mode inserts a new record at once, because the digital file view and
    ''' template links need its ID. Update mode loads the record, binds the combos and then fills
    ''' them, since SelectedValue can only match after binding. Delete mode returns without showing
    ''' the form. ActionType also sets the initial enabled state through CurrentActionType.
    ''' </summary>
    Public Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, _
    Optional ByVal NRWCensus As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, Optional ByVal DocumentID As Integer = -1, Optional ByVal Year As String = "")

        mintDocumentID = DocumentID
        menmNRWCensusType = NRWCensus
        menmActionType = ActionType
        ' Registers combo edit-box handlers. Form_Closing removes them, but only when the close is
        ' not cancelled.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                ControlsInit()
                ' FormDataGet runs after ControlsInit, so the new record is built from cleared
                ' controls. Its ID is still the passed value, often -1, until DataManage assigns
                ' the real one.
                mudtCensus = FormDataGet()
                ' Forces the insert: DataManage adds a record only while the change flag is True.
                mblnValueChange = True
                ' mudtCensus is passed ByRef, so the new ID that DataManage assigns is written
                ' back into it before LoadView and TemplateHandle read it.
                DataManage(frmMain.enmActionTypes.atAdd, mudtCensus)
                Me.DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, Nothing, "")
                TemplateHandle()
                LinkGrid()
            Case frmMain.enmActionTypes.atUpdate
                Dim clsDoc As New CBLDoc
                mudtCensus = clsDoc.DocumentGet(CBLDoc.DocTypeEnum.dtDirectory, DocumentID)
                'Let's check TitleDocument TypeID and if it's equal to 'Picture' Load digital file, 
                ' otherwise, Don't
                If mudtCensus.FileType <> "Picture" Then
                    mudtCensus.File = ""
                    mudtCensus.FileType = ""
                End If
                Me.DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, Nothing, "")
                ' ControlsInit clears all controls, so it must run before FormDataFill, or the
                ' loaded values would be wiped.
                ControlsInit()

                LinkGrid()
                FormDataFill(mudtCensus)
                mblnValueChange = False
            Case frmMain.enmActionTypes.atDelete
                Exit Sub
        End Select

        Me.CurrentActionType = ActionType

        ' Final state of the change flag. An add with a template stays dirty, so it is kept. An
        ' add without a template starts clean, so closing the form without edits or saves deletes
        ' the record inserted above.
        If MResearchLogTemplate.gblnUseTemplate AndAlso ActionType = frmMain.enmActionTypes.atAdd Then mblnValueChange = True Else mblnValueChange = False

        ' Set only now, so radio events raised while the form was being set up did not reload the
        ' grid.
        mbFormLoaded = True
        Me.ShowDialog()
    End Sub
    ''' <summary>
    ''' Applies any saved layout, then queries the people links for this census type and document
    ''' and binds the first table. When no saved layout exists, it builds the columns from the data:
    ''' it shows and renames the listed columns, makes Details a 0/1 checkbox, sets widths and sorts
    ''' by Page, Line, Surname and Given Name. The query always asks for "People", whatever the grid
    ''' mode is.
    ''' </summary>
    Private Sub LinkGrid()
        LoadLayout()
        mdsLinkToPeople = mclsCensus.CensusLinkDataGet(menmNRWCensusType, mintDocumentID, "People")

        ' When the query returns no table, the grid keeps its previous binding.
        If mdsLinkToPeople.Tables.Count > 0 Then
            With Me.grdLink
                .SetDataBinding(mdsLinkToPeople, mdsLinkToPeople.Tables(0).TableName)
                If .CurrentLayout Is Nothing Then
                    .RetrieveStructure()
                    MCommon.GridColumnsVisibilitySet(Me.grdLink, _
                                "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                    MCommon.GridColumnsHeaderSubstitute(Me.grdLink, _
                                "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", _
                                "ID,Alt. ID,Page,Line,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                    ' Details holds 0 or 1. grdLink_DoubleClick converts it to Boolean to tell
                    ' whether a row already has details.
                    .RootTable.Columns("Details").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1
                    Call MCommon.SetPeopleGridColumnWidth(Me.grdLink, True, 2, "Line")
                    Call MCommon.SortGridByColumn(Me.grdLink, "Page,Line,Surname,Given Name", Janus.Windows.GridEX.SortOrder.Ascending)
                End If
                ' The count acts as a Boolean: any selection drops the first selected row, so a
                ' freshly loaded grid shows no row selected.
                If .SelectedItems.Count Then .SelectedItems.Remove(.SelectedItems(0))
            End With
        End If
    End Sub
    ''' <summary>
    ''' Scales the picture box width to keep the image's aspect ratio at the box's current height.
    ''' For example, a 1000x800 image in a box 200 high gives a ratio of 4 and a width of 250. Any
    ''' failure shows a message naming the file instead of raising an error.
    ''' </summary>
    Private Sub PictureShow(ByVal FilePath As String)
        Try
            Dim imgTemp As Image = Image.FromFile(FilePath)
            Dim dRatio As Decimal = imgTemp.Height / picImage.Height
            Me.picImage.SizeMode = PictureBoxSizeMode.StretchImage
            Me.picImage.Width = Convert.ToInt32(imgTemp.Width / dRatio)
            Me.picImage.Image = imgTemp
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & "Can't open image file " & FilePath, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Only closes the form; Form_Closing decides whether to save, discard or delete.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save and close. In delete mode it does nothing. Otherwise the optional Personal File #
    ''' warnings run, each controlled by a setting, and answering No leaves the form open unsaved.
    ''' The form then saves the grid layout, stores the record as an update, checks vitals and
    ''' clears both change flags, so Form_Closing closes without prompting.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim tmpActionType As frmMain.enmActionTypes = menmActionType
        Dim dlgResult As DialogResult
        Try
            If menmActionType = frmMain.enmActionTypes.atDelete Then

            Else
                If CBool(ghtSettings("Warn for missing PFN")) Then
                    If txtPersonalFileID.Text = "" Then
                        dlgResult = MessageBox.Show("Warning:  You have not entered a Personal File #." & vbNewLine & _
                                "Do you want to save the record without any value?", _
                                "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                        If dlgResult = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                If CBool(ghtSettings("Warn for dupl PFN")) Then
                    Dim objDoc As New CBLDoc
                    ' Passes both the typed PFN and the record's stored PFN to GetPFNCount; any
                    ' count above zero raises the duplicate warning.
                    Dim intcount As Integer = objDoc.GetPFNCount(txtPersonalFileID.Text.Trim _
                    , mudtCensus.PersonalFileID)

                    If intcount > 0 Then
                        Dim dlgResult2 As DialogResult
                        dlgResult2 = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & vbNewLine & _
                                "Do you want to save the record with the duplicate value?", _
                                "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                        If dlgResult2 = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                Call SaveLayout()
                ' The record was already inserted when the form opened, so the save is an update.
                ' Switching the mode also keeps Form_Closing from taking an add-mode branch that
                ' would delete the record.
                menmActionType = frmMain.enmActionTypes.atUpdate
                ' The update is written only if the change flag is set. FormDataGet sets the flag
                ' itself when the preferred image changed.
                DataManage(menmActionType, FormDataGet)
                Call UpdateVitals()
                mblnValueChange = False
                Me.DigitalFilesView.ValueChange = False
                Me.Close()
            End If
        Catch objOleDB As OleDbException
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & objOleDB.TargetSite.ReflectedType.Name & "." & objOleDB.TargetSite.Name & vbNewLine & _
                    "Description: " & objOleDB.Message, MsgBoxStyle.Critical, "Error")
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Stores the record according to ActionType. Add and update write only while mblnValueChange
    ''' is True; delete always runs. For add, the new ID is the current maximum plus one, so a
    ''' maximum of 41 gives 42. That ID goes into mintDocumentID, the record and
    ''' gintLastAddedRecordId. Directory is ByRef, so a field passed in, such as mudtCensus,
    ''' receives the new ID.
    ''' </summary>
    Private Sub DataManage(ByVal ActionType As frmMain.enmActionTypes, ByRef Directory As CBLDoc.Document)
        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd : If mblnValueChange Then
                    Dim objDoc As New CBLDoc
                    mintDocumentID = objDoc.MaxDocIDGet + 1
                    Directory.ID = mintDocumentID
                    objDoc.DocumentManage(frmMain.enmActionTypes.atAdd, Directory)
                    MCommon.gintLastAddedRecordId = mintDocumentID

                End If
            Case frmMain.enmActionTypes.atUpdate : If mblnValueChange Then
                    Dim objDoc As New CBLDoc
                    objDoc.DocumentManage(frmMain.enmActionTypes.atUpdate, Directory)
                End If
            Case frmMain.enmActionTypes.atDelete
                Dim objDoc As New CBLDoc
                objDoc.DocumentManage(frmMain.enmActionTypes.atDelete, Directory)
        End Select

    End Sub
    ''' <summary>
    ''' Clears every control, limits the text inputs to 100 characters, reloads the dictionary lists
    ''' and binds each combo with the ID column as value and the name column as display text. The
    ''' sub-parish combo uses the parish list. The caption gets the census year appended once per
    ''' call; for any other document type mstrYear keeps its current value.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        Me.txtPersonalFileID.MaxLength = 100

        cboCounty.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboDistrict.TextBox.MaxLength = 100
        cboParish.TextBox.MaxLength = 100
        cboSubParish.TextBox.MaxLength = 100
        cboFarm.TextBox.MaxLength = 100

        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsParish = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmParish)
        mdsFarm = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmFarm)
        mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
        mdsDistrict = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmDistrict)

        MCommon.ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
        MCommon.ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")
        MCommon.ComboInit(cboDistrict, mdsDistrict, "DistrictID", "District")
        MCommon.ComboInit(cboParish, mdsParish, "ParishID", "Parish")
        MCommon.ComboInit(cboSubParish, mdsParish, "ParishID", "Parish")
        MCommon.ComboInit(cboFarm, mdsFarm, "FarmID", "Farm")
        Select Case Me.menmNRWCensusType
            Case CBLDoc.DocTypeEnum.dtNRW1801Census
                mstrYear = " - 1801"
            Case CBLDoc.DocTypeEnum.dtNRW1865Census
                mstrYear = " - 1865"
            Case CBLDoc.DocTypeEnum.dtNRW1875Census
                mstrYear = " - 1875"
            Case CBLDoc.DocTypeEnum.dtNRW1900Census
                mstrYear = " - 1900"
        End Select
        ' Business links are not offered on this form, so the grid stays in people mode.
        Me.radioBusiness.Enabled = False
        Me.Text &= mstrYear
    End Sub

    ''' <summary>
    ''' Copies the controls into mudtCensus and returns it. It also has side effects: it marks the
    ''' form changed when the preferred image differs from the stored file, and it rebuilds the
    ''' thumbnail. An empty combo text stores 0, which FormDataFill turns back into no selection.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Document
        mudtCensus.ID = mintDocumentID
        mudtCensus.PersonalFileID = Me.txtPersonalFileID.Text
        mudtCensus.Description = Me.txtDescription.Text

        ' The district combo is stored in the TownshipID field, and FormDataFill reads it back
        ' from the same field.
        mudtCensus.TownshipID = IIf(cboDistrict.Text.Length = 0, 0, cboDistrict.SelectedValue)
        mudtCensus.CountyID = IIf(cboCounty.Text.Length = 0, 0, cboCounty.SelectedValue)
        mudtCensus.CityID = IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue)
        mudtCensus.ParishID = IIf(cboParish.Text.Length = 0, 0, cboParish.SelectedValue)
        mudtCensus.ParishSubID = IIf(cboSubParish.Text.Length = 0, 0, cboSubParish.SelectedValue)
        mudtCensus.FarmID = IIf(cboFarm.Text.Length = 0, 0, cboFarm.SelectedValue)

        mudtCensus.TitleID = IIf(cboSource.Text.Length = 0, 0, cboSource.SelectedValue)

        ' Year follows the census variant, such as 1865 for the 1865 type. Any other type leaves
        ' Year as it was.
        Select Case Me.menmNRWCensusType
            Case CBLDoc.DocTypeEnum.dtNRW1801Census
                mudtCensus.Year = 1801
            Case CBLDoc.DocTypeEnum.dtNRW1865Census
                mudtCensus.Year = 1865
            Case CBLDoc.DocTypeEnum.dtNRW1875Census
                mudtCensus.Year = 1875
            Case CBLDoc.DocTypeEnum.dtNRW1900Census
                mudtCensus.Year = 1900
        End Select
        mudtCensus.CountryID = 12
        mudtCensus.DocumentTypeID = Me.menmNRWCensusType
        If mudtCensus.File <> Me.DigitalFilesView.PreferredImage Then mblnValueChange = True
        mudtCensus.File = Me.DigitalFilesView.PreferredImage
        ' FileType becomes Picture only when a file is set. With no file, the earlier FileType is
        ' kept.
        If Not String.IsNullOrEmpty(mudtCensus.File) Then mudtCensus.FileType = "Picture"

        Try
            ' The thumbnail is made only for an existing picture file, at size 100. If that fails,
            ' a message is shown, but the record is still returned, keeping its previous
            ' thumbnail.
            If mudtCensus.FileType = "Picture" And IO.File.Exists(mudtCensus.File) = True Then

                mudtCensus.Thumbnail = cDBImage.CreateThumbnailBytes(mudtCensus.File, 100)
            End If
        Catch ex As Exception
            MsgBox("Image file '" & mudtCensus.File & "' is inaccessible or wrong format.")
        End Try

        ' Stores the date without the time of day, plus the current user name.
        mudtCensus.UpdateDate = Now.Date
        mudtCensus.UpdatedBy = gstrUserName

        Return mudtCensus

    End Function

    ''' <summary>
    ''' Reverse of FormDataGet: a stored 0 sets the combo to Nothing, so nothing is selected. The
    ''' last-updated label is written only when UpdatedBy is non-empty.
    ''' </summary>
    Private Sub FormDataFill(ByVal Directory As CBLDoc.Document)

        Me.txtPersonalFileID.Text = Directory.PersonalFileID
        Me.txtDescription.Text = Directory.Description

        cboCounty.SelectedValue = IIf(Directory.CountyID = 0, Nothing, Directory.CountyID)
        cboDistrict.SelectedValue = IIf(Directory.TownshipID = 0, Nothing, Directory.TownshipID)
        cboCity.SelectedValue = IIf(Directory.CityID = 0, Nothing, Directory.CityID)
        cboParish.SelectedValue = IIf(Directory.ParishID = 0, Nothing, Directory.ParishID)
        cboSubParish.SelectedValue = IIf(Directory.ParishSubID = 0, Nothing, Directory.ParishSubID)
        cboFarm.SelectedValue = IIf(Directory.FarmID = 0, Nothing, Directory.FarmID)

        cboSource.SelectedValue = IIf(Directory.TitleID = 0, Nothing, Directory.TitleID)

        If Directory.UpdatedBy.Length > 0 Then _
            Me.lblUpdated.Text = "Last Updated By: " & Directory.UpdatedBy & " " & Directory.UpdateDate
    End Sub
    ''' <summary>
    ''' Public reset used by btnDelete. It clears the controls through MCommon and then releases the
    ''' shown image.
    ''' </summary>
    Public Sub FormDataClear()
        MCommon.FormDataClear(Me)
        'Kill picture handle to delete temp file
        Me.picImage.Image = Nothing
    End Sub

    ''' <summary>
    ''' The setter stores the mode and sets the enabled state of the controls. Add and update enable
    ''' everything; delete disables everything except Cancel. Add and delete also blank the
    ''' last-updated label.
    ''' </summary>
    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            Return menmActionType
        End Get
        Set(ByVal Value As frmMain.enmActionTypes)
            Select Case Value
                Case frmMain.enmActionTypes.atAdd
                    menmActionType = frmMain.enmActionTypes.atAdd
                    Me.FormControlsEnabled = True
                    Me.lblUpdated.Text = ""
                Case frmMain.enmActionTypes.atUpdate
                    menmActionType = frmMain.enmActionTypes.atUpdate
                    Me.FormControlsEnabled = True
                Case frmMain.enmActionTypes.atDelete
                    menmActionType = frmMain.enmActionTypes.atDelete
                    Me.FormControlsEnabled = False
                    Me.btnCancel.Enabled = True
                    Me.lblUpdated.Text = ""
            End Select
        End Set
    End Property
    'Property for disabling/enabling form controls
    Private Property FormControlsEnabled() As Boolean
        Get
        End Get
        Set(ByVal Value As Boolean)
            ' Walks only the form's direct children; controls inside containers follow their
            ' container's Enabled state in Windows Forms.
            Dim ctrlWalk As New Control
            For Each ctrlWalk In Me.Controls
                ctrlWalk.Enabled = Value
            Next
        End Set
    End Property

    ''' <summary>
    ''' After confirmation, clears the digital file list and deletes the record. It then clears the
    ''' change flag and sets delete mode, which matches no branch in Form_Closing, so closing
    ''' neither prompts nor deletes a second time.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MsgBox("You are about to delete this census record and all linked records. Continue?", MsgBoxStyle.YesNo, "Delete?") = MsgBoxResult.Yes Then
                Me.DigitalFilesView.ClearList()
                DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                mblnValueChange = False
                Me.FormDataClear()
                Me.CurrentActionType = frmMain.enmActionTypes.atDelete
                Me.Close()
            End If
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region

#Region "Form Event Handlers"
    ''' <summary>
    ''' Opens the people picker and links every chosen person to this census with detail ID -1. It
    ''' then reloads the grid and selects the row of the first chosen person. For example, picking
    ''' "15,22" creates two links and selects the row whose PersonID is 15. A non-numeric ID raises
    ''' an error, which the handler reports.
    ''' </summary>
    Private Sub btnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink.Click, ToolStripMenuItemLink.Click
        Try
            Dim strPeoples() As String
            Dim frmLink As New frmLink
            Dim dsLinkSelection As New DataSet
            Dim clsCommon As New CBLCommon
            Dim clsCensus As New CBLCensus()

            dsLinkSelection = clsCommon.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing)

            frmLink.ShowModal(dsLinkSelection, "", "", "People")
            Dim iResult As Integer
            Dim strID As String

            If frmLink.LinkIDs.Length > 0 Then
                strPeoples = frmLink.LinkIDs.Split(CChar(","))
                For Each strID In strPeoples
                    iResult = clsCensus.CensusLink(menmNRWCensusType, mudtCensus.ID, CType(strID, Integer), "People", -1)
                Next
            End If
            Call LinkGrid()
            If frmLink.LinkIDs.Length > 0 Then
                Dim rowToselect As Janus.Windows.GridEX.GridEXRow
                For Each rowToselect In grdLink.GetRows
                    ' Late-bound comparison of the cell value with the first ID string taken from
                    ' the picker.
                    If rowToselect.Cells("PersonID").Value = strPeoples(0) Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(rowToselect.Position)
                        grdLink.Row = rowToselect.Position
                        Exit For
                    End If
                Next
                grdLink.Select()
            End If
            frmLink.Dispose()
            frmLink = Nothing
            dsLinkSelection.Dispose()
            dsLinkSelection = Nothing
            clsCensus = Nothing
            clsCommon = Nothing
            ' Releases the picker form and the dataset, then forces a garbage collection.
            System.GC.Collect()
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Removes the link of the current row, whose ID column is the census detail ID. With no
    ''' selection it does nothing. The grid is reloaded afterwards so the row disappears.
    ''' </summary>
    Private Sub btnUnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUnlink.Click
        Try
            Dim objCommon As New CBLCommon()
            Dim objCensus As New CBLCensus
            Dim dsViewUnlink As New DataSet
            Dim intResult As Integer
            Dim intCensusDetailID As Integer

            If grdLink.SelectedItems.Count = 0 Then Exit Sub

            intCensusDetailID = CType(grdLink.GetRow.Cells("ID").Value, Integer)
            ' Forgets the last-opened detail ID when that detail is the one being unlinked.
            If mintPrevDetailId = intCensusDetailID Then mintPrevDetailId = -1
            intResult = objCensus.CensusUnLink(menmNRWCensusType, intCensusDetailID)
            Call LinkGrid()

        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail form for the current row's census year. A previous detail ID is passed only
    ''' when four things hold: the row has no details yet, it differs from the last opened row, a
    ''' dialog was opened before, and FillDetails returns True. For example, with last detail 7 and
    ''' a double-click on row 9 without details, the dialog gets 9 and 7. Afterwards the grid is
    ''' reloaded and the row position restored.
    ''' </summary>
    Private Sub grdLink_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLink.DoubleClick, ToolStripMenuItemEdit.Click
        Dim intPrevID As Integer = -1
        Dim blnDescription As Boolean = False
        If grdLink.RowCount > 0 And Not grdLink.GetRow Is Nothing Then
            Dim intCurId As Integer = CType(grdLink.GetRow.Cells("ID").Value, Integer)
            Dim intRowPosition As Integer = grdLink.Row
            Dim strName As String = CStr(grdLink.GetRow.Cells("Given Name").Value & Space(1) & grdLink.GetRow.Cells("Surname").Value)
            ' Details 0 converts to False, so Not gives True for rows that still lack details.
            blnDescription = Not CType(grdLink.GetRow.Cells("Details").Value, Boolean)
            If blnDescription Then
                If intCurId <> mintPrevDetailId Then
                    If mblnWasOpened Then If FillDetails() Then intPrevID = mintPrevDetailId
                End If
            End If
            Select Case menmNRWCensusType
                Case CBLDoc.DocTypeEnum.dtNRW1801Census
                    Dim frmTemp As New frm1801NorwayDetail
                    frmTemp.Text = strName
                    frmTemp.ShowModal(Me, intCurId, intPrevID)
                Case CBLDoc.DocTypeEnum.dtNRW1865Census
                    Dim frmTemp As New frm1865NorwayDetail
                    frmTemp.Text = strName
                    frmTemp.ShowModal(Me, intCurId, intPrevID)
                Case CBLDoc.DocTypeEnum.dtNRW1875Census
                    Dim frmTemp As New frm1875NorwayDetail
                    frmTemp.Text = strName
                    frmTemp.ShowModal(Me, intCurId, intPrevID)
                Case CBLDoc.DocTypeEnum.dtNRW1900Census
                    Dim frmTemp As New frm1900NorwayDetail
                    frmTemp.Text = strName
                    frmTemp.ShowModal(Me, intCurId, intPrevID)
            End Select
            ' Remembers this row as the last opened detail for the next double-click or new-person
            ' action.
            mblnWasOpened = True
            mintPrevDetailId = intCurId
            Call LinkGrid()
            grdLink.Row = intRowPosition
        End If
    End Sub
    ''' <summary>
    ''' Decides what closing does. In update mode with changes, it asks to save; Yes runs the same
    ''' PFN checks as btnExit, where No cancels the close, and then saves. An add with changes asks
    ''' to discard; Yes deletes the record inserted at open, and No cancels. An add without changes
    ''' deletes that record silently. Delete mode does nothing here.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim dlgResult As DialogResult
        Try

            ' Digital file edits count as changes even when no field changed.
            mblnValueChange = mblnValueChange Or Me.DigitalFilesView.ValueChange
            If menmActionType = frmMain.enmActionTypes.atUpdate Then
                If mblnValueChange Then
                    If MsgBox("You have got unsaved data in the form." & vbNewLine & _
                    "Would you like to save data?", _
                    MsgBoxStyle.YesNo, "Unsaved Data") = MsgBoxResult.Yes Then
                        If CBool(ghtSettings("Warn for missing PFN")) Then
                            If txtPersonalFileID.Text = "" Then
                                dlgResult = MessageBox.Show("Warning:  You have not entered a Personal File #." & vbNewLine & _
                                     "Do you want to save the record without any value?", _
                                     "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                                If dlgResult = Windows.Forms.DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                        If CBool(ghtSettings("Warn for dupl PFN")) Then
                            Dim objDoc As New CBLDoc
                            Dim intcount As Integer = objDoc.GetPFNCount(txtPersonalFileID.Text.Trim _
                            , mudtCensus.PersonalFileID)

                            If intcount > 0 Then
                                Dim dlgResult2 As DialogResult
                                dlgResult2 = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & vbNewLine & _
                                     "Do you want to save the record with the duplicate value?", _
                                     "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                                If dlgResult2 = Windows.Forms.DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                        Call SaveLayout()
                        ' The change flag is True on this path, so DataManage really writes the
                        ' update.
                        DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet)
                        Call UpdateVitals()
                    End If
                End If
            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange Then
                If MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                    Me.DigitalFilesView.ClearList()
                    DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                Else
                    e.Cancel = True
                End If
            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange = False Then
                DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
            End If
            If e.Cancel = False Then MComboFly.AddHandlerToComboEditBox(Me, False)

        Catch objOleDB As OleDbException
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & objOleDB.TargetSite.ReflectedType.Name & "." & objOleDB.TargetSite.Name & vbNewLine & _
                    "Description: " & objOleDB.Message, MsgBoxStyle.Critical, "Error")
            ' Database errors keep an existing record's form open; for other modes and errors the
            ' close goes ahead.
            If menmActionType = frmMain.enmActionTypes.atUpdate Then e.Cancel = True
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Passing -1 asks OpenSource to open the source form for a new source.
    ''' </summary>
    Private Sub btnSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSource.Click
        OpenSource(-1)
    End Sub

    ''' <summary>
    ''' When a research-log template is active, it preloads the template's digital files, PFN and
    ''' source, and links the template's people. It must run after the record is inserted, because
    ''' the links use mudtCensus.ID. It always sets the change flag, but ShowModal later resets it
    ''' to False unless a template is in use.
    ''' </summary>
    Private Sub TemplateHandle()
        If MResearchLogTemplate.gblnUseTemplate = True Then
            Me.DigitalFilesView.InsertCollection(MResearchLogTemplate.gcollectTemplateDigitalFiles)

            txtPersonalFileID.Text = MResearchLogTemplate.gstrTemplatePersonalFileID
            cboSource.SelectedValue = IIf(MResearchLogTemplate.gintTemplateSourceID = 0, _
                                          Nothing, MResearchLogTemplate.gintTemplateSourceID)
            'Here we have to add linked people
            Dim objCensus As New CBLCensus()
            If MResearchLogTemplate.gaintTemplateLinkedPeople IsNot Nothing Then
                For Each intPerson As Integer In MResearchLogTemplate.gaintTemplateLinkedPeople
                    Dim intResult As Integer = objCensus.CensusLink(menmNRWCensusType, mudtCensus.ID _
                    , intPerson, "People", -1)
                Next
            End If
        End If

        mblnValueChange = True
    End Sub

    ''' <summary>
    ''' Saves pending changes as an update before showing the report, so the report reads current
    ''' data. This also switches the form to update mode, so closing later no longer deletes the
    ''' record as an unchanged add.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            ' Ensure Document Data Is Saved
            If mblnValueChange Then
                menmActionType = frmMain.enmActionTypes.atUpdate
                DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet)
            End If
            ' Cleared even when nothing was saved, so closing after a report does not prompt for
            ' earlier unsaved state.
            mblnValueChange = False
            Me.Cursor = Cursors.WaitCursor

            Dim frmReport As New frmReportView
            ' Pass DocumentID and Document Type ID
            frmReport.ShowCensusReport(mudtCensus.ID, mudtCensus.DocumentTypeID, "", frmReportView.ReportTypeEnum.Person)
            Me.Cursor = Cursors.Arrow
        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Ignored during load. Otherwise it saves the current layout, switches to people mode, forgets
    ''' the last-opened detail and the sort state, and reloads the grid.
    ''' </summary>
    Private Sub radioPeople_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioPeople.CheckedChanged
        If mbFormLoaded = False Then Exit Sub
        If radioPeople.Checked Then
            Call SaveLayout()
            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
            mblnWasOpened = False
            clsSortKey = Nothing
            htCol = Nothing
            Call LinkGrid()
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as the people handler but for business mode; ControlsInit disables this
    ''' button.
    ''' </summary>
    Private Sub radioBusiness_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioBusiness.CheckedChanged
        If mbFormLoaded = False Then Exit Sub
        If radioBusiness.Checked Then
            Call SaveLayout()
            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness
            mblnWasOpened = False
            clsSortKey = Nothing
            htCol = Nothing
            Call LinkGrid()
        End If
    End Sub

    ''' <summary>
    ''' Creates a blank person or business whose ID is the current maximum plus one and links it to
    ''' this census. It then opens the year's detail form with a name required. OK copies the
    ''' entered surname and given name onto the person and records the detail as last opened. Any
    ''' other result unlinks and deletes the new person, so no blank person remains. The grid is
    ''' then reloaded and the new detail row selected.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, ToolStripMenuItemNew.Click
        Try
            Dim objCommon As New CBLCommon()
            Dim objLink As New CBLLink()
            Dim objPerson As New CBLPeople()
            Dim objBusiness As New CBLBusiness()
            Dim intResult As Integer
            Dim intIDToRemove As Integer = -1
            Dim intDetailId As Integer
            Dim newBusiness As CBLBusiness.Business
            Dim newPerson As CBLPeople.Person
            Select Case menmGridMode
                Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                    newPerson = Nothing
                    ' Text fields are set to empty strings before PersonAdd stores the new person.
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
                    ' IDs are stored as text: a maximum of 120 gives "121".
                    newPerson.PersonID = CStr(objPerson.MaxIDGet + 1)
                    newPerson.UpdateDate = Now.Date
                    newPerson.UpdatedBy = gstrUserName
                    objPerson.PersonAdd(newPerson)

                Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                    newBusiness = Nothing
                    newBusiness.BusinessID = CStr(objBusiness.MaxIDGet + 1)
                    newBusiness.UpdateDate = Now.Date
                    newBusiness.UpdatedBy = gstrUserName
                    objBusiness.BusinessAdd(newBusiness)
            End Select
            ' intDetailId is passed to CensusLink and afterwards used as the new link's detail ID,
            ' both for the dialog and for selecting the grid row.
            intResult = mclsCensus.CensusLink(menmNRWCensusType, mudtCensus.ID _
            , newPerson.PersonID, "People", intDetailId)
            Dim strDialogCaption As String = "New Person (Census)"

            ' Same previous-detail rule as the double-click handler, applied to the newly created
            ' link.
            If intDetailId <> mintPrevDetailId Then
                If mblnWasOpened Then
                    If FillDetails() Then intIDToRemove = mintPrevDetailId
                End If
            End If

            Select Case menmNRWCensusType
                Case CBLDoc.DocTypeEnum.dtNRW1801Census
                    Dim frmTemp As New frm1801NorwayDetail
                    frmTemp.Text = strDialogCaption
                    ' A name is required only while this dialog is shown; the flag is turned off
                    ' again right after.
                    frmTemp.RequireName = True
                    frmTemp.ShowModal(Me, intDetailId, intIDToRemove)
                    frmTemp.RequireName = False
                    If frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
                        'Fill Person Name
                        newPerson.Surname = frmTemp.DetailData.Surname
                        newPerson.Given = frmTemp.DetailData.GivenName
                        objPerson.PersonUpdate(newPerson)
                        mblnWasOpened = True
                        mintPrevDetailId = intDetailId
                    Else
                        'Remove Link
                        intResult = mclsCensus.CensusUnLink(menmNRWCensusType, intDetailId)
                        objPerson.PersonDelete(newPerson.PersonID.ToString)
                    End If
                Case CBLDoc.DocTypeEnum.dtNRW1865Census
                    Dim frmTemp As New frm1865NorwayDetail
                    frmTemp.Text = strDialogCaption
                    frmTemp.RequireName = True
                    frmTemp.ShowModal(Me, intDetailId, intIDToRemove)
                    frmTemp.RequireName = False
                    If frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
                        'Fill Person Name
                        newPerson.Surname = frmTemp.DetailData.Surname
                        newPerson.Given = frmTemp.DetailData.GivenName
                        objPerson.PersonUpdate(newPerson)
                        mblnWasOpened = True
                        mintPrevDetailId = intDetailId
                    Else
                        'Remove Link
                        intResult = mclsCensus.CensusUnLink(menmNRWCensusType, intDetailId)
                        objPerson.PersonDelete(newPerson.PersonID.ToString)
                    End If
                Case CBLDoc.DocTypeEnum.dtNRW1875Census
                    Dim frmTemp As New frm1875NorwayDetail
                    frmTemp.Text = strDialogCaption
                    frmTemp.RequireName = True
                    frmTemp.ShowModal(Me, intDetailId, intIDToRemove)
                    frmTemp.RequireName = False
                    If frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
                        'Fill Person Name
                        newPerson.Surname = frmTemp.DetailData.Surname
                        newPerson.Given = frmTemp.DetailData.GivenName
                        objPerson.PersonUpdate(newPerson)
                        mblnWasOpened = True
                        mintPrevDetailId = intDetailId
                    Else
                        'Remove Link
                        intResult = mclsCensus.CensusUnLink(menmNRWCensusType, intDetailId)
                        objPerson.PersonDelete(newPerson.PersonID.ToString)
                    End If
                Case CBLDoc.DocTypeEnum.dtNRW1900Census
                    Dim frmTemp As New frm1900NorwayDetail
                    frmTemp.Text = strDialogCaption
                    frmTemp.RequireName = True
                    frmTemp.ShowModal(Me, intDetailId, intIDToRemove)
                    frmTemp.RequireName = False
                    If frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
                        'Fill Person Name
                        newPerson.Surname = frmTemp.DetailData.Surname
                        newPerson.Given = frmTemp.DetailData.GivenName
                        objPerson.PersonUpdate(newPerson)
                        mblnWasOpened = True
                        mintPrevDetailId = intDetailId
                    Else
                        'Remove Link
                        intResult = mclsCensus.CensusUnLink(menmNRWCensusType, intDetailId)
                        objPerson.PersonDelete(newPerson.PersonID.ToString)
                    End If
            End Select


            ' Reloads the grid, then selects the row whose ID equals the new detail ID, whichever
            ' grid mode is active.
            Call LinkGrid()
            Dim rowToselect As Janus.Windows.GridEX.GridEXRow
            For Each rowToselect In grdLink.GetRows
                If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                    If rowToselect.Cells("ID").Value = intDetailId Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(rowToselect.Position)
                        grdLink.Row = rowToselect.Position
                        Exit For
                    End If
                ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                    If rowToselect.Cells("ID").Value = intDetailId Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(rowToselect.Position)
                        grdLink.Row = rowToselect.Position
                        Exit For
                    End If
                End If
            Next
            grdLink.Select()

        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the record's picture only after the form is visible, and only when a file is set and
    ''' its type is Picture.
    ''' </summary>
    Private Sub frmNorwayCensus_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not String.IsNullOrEmpty(mudtCensus.File) And mudtCensus.FileType = "Picture" Then
            Me.DigitalFilesView.PictureShow(mudtCensus.File)
        End If
    End Sub

    ''' <summary>
    ''' Passes the last loaded people links and the current record to CSyncExport for this document
    ''' and census type, to check vital data for updates. It runs after each save in btnExit and
    ''' Form_Closing.
    ''' </summary>
    Private Sub UpdateVitals()
        Dim objSync As CSyncExport = New CSyncExport(mintDocumentID, CSyncExport.SyncExportType.Document _
            , menmNRWCensusType, Nothing, False, True, 0)
        objSync.CheckVitalUpdates(mdsLinkToPeople, mudtCensus)
        objSync = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' Stores the grid layout, XML-encoded, in the global settings under a fixed key shared by all
    ''' Norwegian census forms. Any old entry is removed and the settings saved before the new value
    ''' is added to the in-memory table.
    ''' </summary>
    Private Sub SaveLayout()
        Call ClearLinkSettings()
        Dim strLayoutName As String = "LinkGrid Norwegian Censuses"
        Dim strNewLayout As String = Me.grdLink.GetLayout.LayoutString
        If ghtSettings.ContainsKey(strLayoutName) = True Then
            ghtSettings.Remove(strLayoutName)
            MSettings.SettingsSave(ghtSettings)
        End If
        strNewLayout = MCommon.EncodeXMLString(strNewLayout)
        ghtSettings.Add(strLayoutName, strNewLayout)
    End Sub

    ''' <summary>
    ''' Clearing CurrentLayout first lets LinkGrid rebuild the columns when no saved layout exists.
    ''' A saved, decoded layout replaces all grid layouts. The fixed settings that follow make the
    ''' grid read-only, with no tooltips or group-by box, a visible selection when inactive, and Tab
    ''' moving between controls.
    ''' </summary>
    Private Sub LoadLayout()
        Me.grdLink.CurrentLayout = Nothing
        Dim strLayoutName As String = "LinkGrid Norwegian Censuses"
        If strLayoutName <> "" AndAlso ghtSettings.ContainsKey(strLayoutName) Then
            Dim strLayoutString As String = CStr(ghtSettings(strLayoutName))
            If strLayoutString <> "" Then
                strLayoutString = MCommon.DecodeXMLString(strLayoutString)
                Dim objLayout As New Janus.Windows.GridEX.GridEXLayout
                objLayout.LayoutString = strLayoutString
                Me.grdLink.Layouts.Clear()
                Me.grdLink.Layouts.Add(objLayout)
                Me.grdLink.CurrentLayout = objLayout
            End If
        End If
        Me.grdLink.CellToolTip = Janus.Windows.GridEX.CellToolTip.None
        Me.grdLink.GroupByBoxVisible = False
        Me.grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
    End Sub

    ''' <summary>
    ''' A -1 ID opens the source form for a new source. Any other ID is looked up, and its
    ''' DocumentTypeID chooses the editor form; several types share the register form, and type 0 is
    ''' treated like 97. When the editor closes OK, the source combo is reloaded and the source
    ''' reselected. A type with no matching case opens nothing and changes nothing.
    ''' </summary>
    Public Sub OpenSource(ByVal iID As Object) Implements IEsourceHoster.OpenSource
        Try
            Dim lngID As Integer = CType(iID, Integer)

            If lngID = -1 Then
                Dim frmTemp As New frmSources

                frmTemp.ShowModal(lngID)
                If lngID > -1 Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    MCommon.ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    cboSource.SelectedValue = lngID
                End If
            Else
                Dim blnOpenCancel As Boolean = False
                Dim CensusId As Long = CLng(lngID)
                ' The command object is shared, so its parameters are cleared before this query
                ' adds its own.
                MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()
                Dim arlParams As New ArrayList
                Dim aParam As New OleDbParameter("SourceID", lngID)
                arlParams.Add(aParam)
                Dim dsSource As DataSet = CType(MCommon.gclsDAClooz.SPExecute("qrySourceGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, arlParams), DataSet)
                ' A source ID with no row raises an error here, which the handler reports.
                Dim iType As Long = CLng(dsSource.Tables(0).Rows(0)("DocumentTypeID"))
                If iType = 0 Then iType = 97
                Select Case iType
                    Case 95
                        Dim frmSource1 As New frmSourceBook()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, CensusId, 0, True)
                        blnOpenCancel = frmSource1.IsClosedOK
                    Case 96
                        Dim frmSource1 As New frmSourceCertificate()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, CensusId, 0, True)
                        blnOpenCancel = frmSource1.IsClosedOK
                    Case 97
                        Dim frmSource1 As New frmSourceRegister()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, CensusId, 0, True)
                        blnOpenCancel = frmSource1.IsClosedOK
                    Case 98
                        Dim frmSource1 As New frmSourceRegister()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, CensusId, 0, True)
                        blnOpenCancel = frmSource1.IsClosedOK
                    Case 101
                        Dim frmSource1 As New frmSourceRegister()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, CensusId, 0, True)
                        blnOpenCancel = frmSource1.IsClosedOK
                    Case 99
                        Dim frmSource1 As New frmSourceJournal()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, CensusId, 0, True)
                        blnOpenCancel = frmSource1.IsClosedOK
                    Case 100
                        Dim frmSource1 As New frmSourceNewspaper()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, CensusId, 0, True)
                        blnOpenCancel = frmSource1.IsClosedOK
                    Case 102
                        Dim frmSource1 As New frmSourceWeb()
                        frmSource1.ShowModal(frmMain.enmActionTypes.atUpdate, iType, CensusId, 0, True)
                        blnOpenCancel = frmSource1.IsClosedOK
                End Select

                If blnOpenCancel = True And CensusId > -1 Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    MCommon.ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    cboSource.SelectedValue = lngID
                End If

            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the description tab moves focus to the description box so typing can start at
    ''' once.
    ''' </summary>
    Private Sub uitabFileDesc_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabFileDesc.SelectedTabChanged
        If Me.uitabDesc.Selected Then Me.txtDescription.Focus()
    End Sub


End Class
