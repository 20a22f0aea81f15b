' Edits one book-type Source record in a modal dialog. ShowModal sets the document type and loads
' the dictionary combos through ControlsInit, then either starts a blank record or loads one
' through CBLDoc.SourceGet and FormDataFill, and finally blocks in ShowDialog. On OK, FormDataGet
' copies the controls into the shared mudtSource structure, and DataManage adds, updates or
' deletes it through CBLDoc, saving attached files through viewDigitalFiles. mblnValueChange, ORed
' with the file view's own flag, decides whether DataManage writes anything and whether closing
' prompts about unsaved data. Drag handlers put dropped text into the quick-capture box.
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.IO

Imports Devart.Data.SQLite
Imports Clooz.CBLDoc

Public Class frmSourceBook
    Inherits System.Windows.Forms.Form
    Implements IErepositoryHoster

#Region "  Variables"
    Private Const MODULE_NAME As String = "frmSourceBook"

    ''' <summary>
    ''' Unsaved-change flag. DataManage writes adds and updates only while it is True. It is cleared
    ''' when the dialog opens, after a save, on Cancel and before a delete. FormDataGet sets it when
    ''' the preferred image differs from the stored one.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' Current mode, written through CurrentActionType. FormDataGet reads it to decide whether
    ''' DocumentTypeID comes from the combo, and btnExit skips saving in delete mode.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    ''' <summary>
    ''' Document type given to ShowModal. It must be set before ControlsInit fills the document-type
    ''' combo, and update mode passes it to SourceGet.
    ''' </summary>
    Private menmDocType As DocTypeEnum
    ''' <summary>
    ''' Working record for the dialog. It is filled from the database on update, overwritten field
    ''' by field in FormDataGet, and passed to DataManage when deleting.
    ''' </summary>
    Private mudtSource As Source
    ''' <summary>
    ''' Read by callers through IsClosedOK after ShowModal returns. Only a successful OK in btnExit
    ''' sets it True.
    ''' </summary>
    Private mblnIsClosedOK As Boolean

    '' Dictionaries for display
    Public mdsAuthor As DataSet
    ''' <summary>
    ''' Dictionary tables that ControlsInit loads and binds to the combos. mdsName feeds the author,
    ''' publisher and CD publisher combos alike.
    ''' </summary>
    Public mdsCity As DataSet
    Public mdsCountry As DataSet
    Public mdsLocation As DataSet
    Public mdsName As DataSet
    Public mdsRepository As DataSet
    Public mdsState As DataSet
    Public mdsMediaType As DataSet

    ' For loading and managing dictionaries
    Private mclsDict As New CBLDictionary

    ' For browsing and capturing image files:
    Private mstrImageFilePath As String

    ''' <summary>
    ''' Stays -1 unless DataManage adds a record, in which case it holds the new source number.
    ''' ShowModal hands it back through its ByRef SourceID.
    ''' </summary>
    Private mintSourceID As Integer = -1

    Private Const CtrlMask As Byte = 8
#End Region

#Region "  Properties"
    Public ReadOnly Property IsClosedOK() As Boolean
        Get
            Return mblnIsClosedOK
        End Get
    End Property

#End Region

#Region "  Public Subs"
    ''' <summary>
    ''' Entry point for callers. In delete mode it returns before any dialog is shown and leaves
    ''' SourceID untouched. Otherwise SourceID receives the new source number after an add, or -1.
    ''' </summary>
    Public Overloads Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, Optional ByVal DocType As DocTypeEnum = DocTypeEnum.dtNothing, Optional ByVal DocumentID As String = "", Optional ByRef SourceID As Integer = -1, Optional ByVal bCanDelete As Boolean = True)
        menmDocType = DocType
        ' menmDocType is assigned just above because ControlsInit uses it to fill the
        ' document-type combo.
        ControlsInit()

        '' Register the focus and dropdown logic with each and every combo box
        MComboFly.AddHandlerToComboEditBox(Me, True)

        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                ' Stored here because FormDataGet keeps the existing DocumentTypeID for adds
                ' instead of reading the combo.
                mudtSource.DocumentTypeID = DocType
                ' No source number exists yet, so the view starts with -1. DataManage later calls
                ' SaveAll with the real number.
                viewDigitalFiles.LoadViewNew(-1, _
                                             DigitalFilesView.eRefType.Source, _
                                             picImage)
            Case frmMain.enmActionTypes.atUpdate
                Dim clsCBLDoc As New CBLDoc()
                mudtSource = clsCBLDoc.SourceGet(menmDocType, DocumentID)
                ' Non-picture attachments are cleared from the structure, so only a picture
                ' reaches LoadView and the Shown handler.
                If mudtSource.FileType <> "Picture" Then
                    mudtSource.DigitalFile = ""
                    mudtSource.FileType = ""
                End If
                viewDigitalFiles.LoadView(mudtSource.SourceID, _
                                          DigitalFilesView.eRefType.Source, _
                                          picImage, _
                                          mudtSource.DigitalFile)
                FormDataFill(mudtSource)
            Case frmMain.enmActionTypes.atDelete
                Exit Sub  ' Nothing to do on main view
        End Select
        ' Applied after the data is loaded; the setter also enables the form's controls for add
        ' and update.
        CurrentActionType = ActionType

        ' Cleared after filling so the loaded values start out as unchanged.
        mblnValueChange = False
        txtLocation.Select()
        mblnIsClosedOK = False 'true only when OK button is pressed
        ' Reset so a number left over from an earlier add on this same instance is not returned
        ' again.
        mintSourceID = -1
        btnDeleteSource.Enabled = bCanDelete
        btnDeleteSource.Visible = bCanDelete
        ' Blocks until the form closes; only then is mintSourceID copied to the caller.
        ShowDialog()

        SourceID = mintSourceID
    End Sub
#End Region

#Region "  Private Subs"
    ''' <summary>
    ''' Clears the form, caps text lengths, reloads every dictionary and binds it to its combo. This
    ''' runs on each ShowModal, so the lists reflect the database at open time.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        ' Set maximum lengths for text fields: 
        txtLocation.MaxLength = 100
        txtVolume.MaxLength = 10
        txtEdition.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtCall.MaxLength = 255
        txtSourceTitle.MaxLength = 65535
        txtSourceNo.MaxLength = 10
        txtVolumes.MaxLength = 10
        txtReprint.MaxLength = 10
        txtCost.MaxLength = 10
        txtYear.MaxLength = 10
        txtItem.MaxLength = 100
        txtCall2.MaxLength = 100
        txtRoll.MaxLength = 10
        txtCD.MaxLength = 10
        txtSourceLabel.MaxLength = 65535
        txtQuickCapture.MaxLength = 65535
        txtURL.MaxLength = 65535
        'Combo dropdown lists:
        cboAuthor.TextBox.MaxLength = 100
        cboLocation.TextBox.MaxLength = 100
        cboPublisher.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboCDPublisher.TextBox.MaxLength = 100

        ' We need to populate the combo boxes with the dictionaries.
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsLocation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmLocation)
        mdsRepository = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRepository)
        mdsName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmName)
        mdsMediaType = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmMediaType)

        ' Fill combos with values from DB
        MCommon.ComboInit(cboAuthor, mdsName, "NameID", "Name")
        MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")
        MCommon.ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        MCommon.ComboInit(cboLocation, mdsLocation, "IDLR", "Location")
        ' Author, publisher and CD publisher all list entries from the same names dictionary.
        MCommon.ComboInit(cboPublisher, mdsName, "NameID", "Name")
        MCommon.ComboInit(cboCDPublisher, mdsName, "NameID", "Name")
        MCommon.ComboInit(cboRepository, mdsRepository, "IDAR", "Repository")
        MCommon.ComboInit(cboState, mdsState, "StateID", "State")
        MCommon.ComboInit(cboMediaType, mdsMediaType, "ID", "MediaType")
        ' Relies on menmDocType, which ShowModal sets before calling here.
        MCommon.DocumentTypeComboFill(cboDocumentType, menmDocType)

        Me.Text = "Book"
    End Sub

    ''' <summary>
    ''' Returns mudtSource updated from the controls. Fields it does not touch, such as SourceID,
    ''' keep the values loaded by ShowModal or set by an earlier save.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Source
        ' Fills a Source record from the values on the form.
        ' Note that SrcType is not set here--it's set when the record is created in ShowModal
        ' Constants like dates and users are also set here.

        With mudtSource
            ' Set the general information fields - same for all document types
            ' Note that DocumentTypeID is not updated for non-Add actions
            .DocumentTypeID = CType(IIf(menmActionType = frmMain.enmActionTypes.atAdd, .DocumentTypeID, cboDocumentType.SelectedValue), DocTypeEnum)
            .UpdateDate = Now.Date
            .UpdatedBy = gstrUserName

            .CDCallNumber = txtCall2.Text.Trim
            .CDItemNumber = txtItem.Text.Trim
            .Cost = txtCost.Text.Trim
            .EditionNumber = txtEdition.Text.Trim
            .SourceLabel = txtSourceLabel.Text.Trim
            .SourceLocation = txtLocation.Text.Trim
            .ReprintYear = txtReprint.Text.Trim
            .VolumeNumber = txtVolume.Text.Trim
            .NumberOfVolumes = txtVolumes.Text.Trim
            .Year = txtYear.Text.Trim
            .BulkCapture = txtQuickCapture.Text.Trim
            .CreditLine = txtCreditLine.Text.Trim
            .Location = txtURL.Text.Trim
            .CDPublYear = txtCDPublYear.Text.Trim

            ' All fields here are integers as table is the largest table

            .CityID = CInt(IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue))
            .CountryID = CInt(IIf(cboCountry.Text.Length = 0, 0, cboCountry.SelectedValue))
            .StateID = CInt(IIf(cboState.Text.Length = 0, 0, cboState.SelectedValue))
            .CDPublisherID = CInt(IIf(cboCDPublisher.Text.Length = 0, 0, cboCDPublisher.SelectedValue))
            .IDAR = CInt(IIf(cboRepository.Text.Length = 0, 0, cboRepository.SelectedValue))
            .AuthorID = CInt(IIf(cboAuthor.Text.Length = 0, 0, cboAuthor.SelectedValue))
            .PublisherID = CInt(IIf(cboPublisher.Text.Length = 0, 0, cboPublisher.SelectedValue))
            .IDLR = CInt(IIf(cboLocation.Text.Length = 0, 0, cboLocation.SelectedValue))
            .MediaTypeID = CInt(IIf(cboMediaType.Text.Length = 0, 0, cboMediaType.SelectedValue))

            .SourceTitle = txtSourceTitle.Text.Trim ' It's also in the Documents table
            ' Unlike the fields above, these text values are stored without trimming.
            .SrcCallNum = txtCall.Text
            .SrcNote = txtRemarks.Text
            .SrcMPub = txtCD.Text
            .SrcRollNum = txtRoll.Text
            .SrcNote = txtRemarks.Text

            ' Digital images, if any
            If .DigitalFile <> viewDigitalFiles.PreferredImage Then
                mblnValueChange = True
            End If

            .DigitalFile = viewDigitalFiles.PreferredImage ' Fully qualified file name
            ' FileType is only ever set here, never cleared. With no image it keeps its earlier
            ' value, which ShowModal blanks for non-picture files.
            If .DigitalFile <> "" Then
                .FileType = "Picture"
            End If
            Try
                ' VB's And does not short-circuit, so File.Exists runs even when FileType is not
                ' "Picture". The thumbnail is rebuilt only for an existing file. If the rebuild
                ' fails, a message is shown and the record is still returned with its previous
                ' Thumbnail.
                If .FileType = "Picture" And File.Exists(.DigitalFile) Then
                    .Thumbnail = cDBImage.CreateThumbnailBytes(.DigitalFile, 100)
                End If
            Catch ex As Exception
                MsgBox("Image file '" & .DigitalFile & "' is inaccessible or wrong format.")
            End Try
            ' All records maintain update time and user
        End With
        Return mudtSource
    End Function

    ''' <summary>
    ''' Mirror of FormDataGet: an ID of 0 becomes Nothing so the combo shows no selection. The
    ''' source number is shown in txtSourceNo, which is disabled in every mode.
    ''' </summary>
    Private Sub FormDataFill(ByVal iSource As Source)
        '   Fills all the fields with the Source data provided.  The UpdateDate,
        '    UpateUser, and CloozID fields are not displayed.

        ' Fill combos with values from DB
        cboCity.SelectedValue = IIf(iSource.CityID = 0, Nothing, iSource.CityID)
        cboCountry.SelectedValue = IIf(iSource.CountryID = 0, Nothing, iSource.CountryID)
        cboState.SelectedValue = IIf(iSource.StateID = 0, Nothing, iSource.StateID)
        cboCDPublisher.SelectedValue = IIf(iSource.CDPublisherID = 0, Nothing, iSource.CDPublisherID)
        cboLocation.SelectedValue = IIf(iSource.IDLR = 0, Nothing, iSource.IDLR)
        cboPublisher.SelectedValue = IIf(iSource.PublisherID = 0, Nothing, iSource.PublisherID)
        cboRepository.SelectedValue = IIf(iSource.IDAR = 0, Nothing, iSource.IDAR)
        cboAuthor.SelectedValue = IIf(iSource.AuthorID = 0, Nothing, iSource.AuthorID)
        cboDocumentType.SelectedValue = iSource.DocumentTypeID
        cboMediaType.SelectedValue = IIf(iSource.MediaTypeID = 0, Nothing, iSource.MediaTypeID)

        txtLocation.Text = iSource.SourceLocation
        txtCost.Text = iSource.Cost
        txtReprint.Text = iSource.ReprintYear
        txtVolumes.Text = iSource.NumberOfVolumes
        txtVolume.Text = iSource.VolumeNumber
        txtEdition.Text = iSource.EditionNumber
        txtCall.Text = iSource.SrcCallNum
        txtYear.Text = iSource.Year
        txtSourceTitle.Text = iSource.SourceTitle
        txtSourceNo.Text = CStr(iSource.SourceID)

        txtItem.Text = iSource.CDItemNumber
        txtCall2.Text = iSource.CDCallNumber
        txtRoll.Text = iSource.SrcRollNum
        txtCD.Text = iSource.SrcMPub
        txtRemarks.Text = iSource.SrcNote

        txtSourceLabel.Text = iSource.SourceLabel
        txtQuickCapture.Text = iSource.BulkCapture
        txtCreditLine.Text = iSource.CreditLine
        txtURL.Text = iSource.Location
        txtCDPublYear.Text = iSource.CDPublYear
    End Sub

    ''' <summary>
    ''' Stores the mode and sets control availability. Delete mode disables the form except the top
    ''' tab and Cancel. txtSourceNo is disabled in every mode because DataManage assigns the number.
    ''' </summary>
    Private Property CurrentActionType() As frmMain.enmActionTypes
        Set(ByVal iValue As frmMain.enmActionTypes)
            Select Case iValue
                Case frmMain.enmActionTypes.atAdd
                    menmActionType = frmMain.enmActionTypes.atAdd
                    MComboFly.FormControlsEnabled(Me) = True
                    btnCancel.Enabled = True
                Case frmMain.enmActionTypes.atUpdate
                    menmActionType = frmMain.enmActionTypes.atUpdate
                    MComboFly.FormControlsEnabled(Me) = True
                Case frmMain.enmActionTypes.atDelete
                    menmActionType = frmMain.enmActionTypes.atDelete
                    MComboFly.FormControlsEnabled(Me) = False
                    uitabTop.Enabled() = True
                    btnCancel.Enabled = True
            End Select
            txtSourceNo.Enabled = False
        End Set

        Get
            Return menmActionType
        End Get
    End Property
#End Region

#Region "  Events"
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing this flag alone does not stop the closing prompt, because Closing also ORs in
        ' viewDigitalFiles.ValueChange.
        mblnValueChange = False
        mblnIsClosedOK = False 'Since this is Cancel button.
        Me.Close()
    End Sub

    ''' <summary>
    ''' OK button. A title is required; without one the form stays open. In delete mode it does
    ''' nothing. After a save both change flags are cleared, so the Closing handler does not prompt.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            If menmActionType <> frmMain.enmActionTypes.atDelete Then
                'only if there is any other button is pressed
                If txtSourceTitle.Text = "" Then
                    MsgBox("Please enter Source Title to save record or press Esc button to discard record.", MsgBoxStyle.OkOnly, "Invalid Entry")

                Else
                    Dim udtSource As New Source
                    ' The new instance is replaced at once by the structure FormDataGet returns.
                    udtSource = FormDataGet()
                    DataManage(menmActionType, udtSource)

                    mblnValueChange = False
                    viewDigitalFiles.ValueChange = False
                    mblnIsClosedOK = True 'Since this is Ok button

                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the record for the given mode through CBLDoc. Add and update do nothing unless
    ''' mblnValueChange is True, while delete always runs.
    ''' </summary>
    Private Sub DataManage(ByVal iActionType As frmMain.enmActionTypes, ByRef iSource As Source)
        '   Actually updates the Sources table with the Source data
        '   There is a form for each document type, but each populates
        '     a Source structure, so DataManage is shared for everybody

        Select Case iActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    Dim clsCBLDoc As New CBLDoc()

                    ' Get a new source ID
                    iSource.SourceID = clsCBLDoc.MaxSourceCloozeIDGet() + 1
                    iSource.UpdateDate = Now.Date
                    iSource.UpdatedBy = gstrUserName
                    iSource.LegacyID = 0
                    iSource.FilingRef = CStr(iSource.SourceID)

                    ' Kept so ShowModal can return it to the caller, and published globally just
                    ' after the save.
                    mintSourceID = iSource.SourceID

                    ' Save the data
                    clsCBLDoc.SourceManage(frmMain.enmActionTypes.atAdd, iSource)

                    gintLastAddedRecordId = mintSourceID

                    ' Files are saved after the record exists, under the real number that replaces
                    ' the -1 used by LoadViewNew.
                    viewDigitalFiles.SaveAll(iSource.SourceID)
                End If
            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    Dim clsCBLDoc As New CBLDoc()
                    ' For an Integer, Nothing compares equal to 0, so a record numbered 0 is
                    ' refused here.
                    If iSource.SourceID = Nothing Then
                        MsgBox("Source # is empty, can't save record.", MsgBoxStyle.Exclamation, "Error")
                    Else
                        clsCBLDoc.SourceManage(frmMain.enmActionTypes.atUpdate, iSource)
                    End If
                End If
            Case frmMain.enmActionTypes.atDelete
                DeleteSourceByID(iSource.SourceID)
        End Select
    End Sub

    ''' <summary>
    ''' Confirmation defaults to No (Button2). The file list and change flag are cleared first so
    ''' the Closing handler has nothing to prompt about. The mode then switches to delete and
    ''' IsClosedOK stays False.
    ''' </summary>
    Private Sub btnDeleteSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteSource.Click
        Try
            If MessageBox.Show("Are you sure you want to delete this source?", "Delete Source", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = _
                                DialogResult.Yes Then

                mblnValueChange = False
                viewDigitalFiles.ClearList()

                DataManage(frmMain.enmActionTypes.atDelete, mudtSource)

                CurrentActionType = frmMain.enmActionTypes.atDelete
                mblnIsClosedOK = False 'since this a delete operation will take place by the caller depending on the form return value
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Also drops the shown picture, which MCommon.FormDataClear is not relied on to do.
    ''' </summary>
    Public Sub FormDataClear()
        MCommon.FormDataClear(Me)
        ' Remove any prior images
        picImage.Image = Nothing
    End Sub

    ''' <summary>
    ''' Prompts when form data or files are unsaved. Answering Yes cancels the close so the user can
    ''' press OK. Answering No closes the form, and in add mode pending file changes are cleared
    ''' from the view. Combo handlers are removed only when the close actually proceeds.
    ''' </summary>
    Private Sub frmSourceBook_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim strTitle As String
        Dim strMsg As String

        Try
            mblnValueChange = mblnValueChange Or viewDigitalFiles.ValueChange

            If mblnValueChange Then
                strTitle = "Attention!"
                strMsg = "You have got unsaved data in the form." _
                            & vbCrLf & "Would you like to save data?"

                If MsgBox(strMsg, MsgBoxStyle.YesNo, strTitle) = MsgBoxResult.Yes Then  'yes if want to save data
                    e.Cancel = True
                ElseIf viewDigitalFiles.ValueChange And menmActionType = frmMain.enmActionTypes.atAdd Then
                    'nothing to do for updated, discard October 23, 2012
                    viewDigitalFiles.ClearList()
                End If
            End If
            If e.Cancel = False Then
                ' Remove the focus event handler from all combos on the form
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Public Sub btnRepository_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRepository.Click
        ' -1 opens the repository form in add mode.
        OpenRepository(-1)
    End Sub

    ''' <summary>
    ''' Saves pending edits first so the report reflects them. After an add, mudtSource takes the
    ''' new number and the mode switches to update, so a later OK updates this record instead of
    ''' adding a second one.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            If mblnValueChange And menmActionType <> frmMain.enmActionTypes.atDelete Then
                If txtSourceTitle.Text = "" Then
                    MsgBox("Please enter Source Title to save record or press Esc button to discard record.", MsgBoxStyle.OkOnly, "Invalid Entry")
                    Exit Sub
                Else
                    Dim udtSource As New Source
                    udtSource = FormDataGet()
                    DataManage(menmActionType, udtSource)
                    mudtSource = udtSource
                    CurrentActionType = frmMain.enmActionTypes.atUpdate
                    mblnValueChange = False
                End If
            End If

            ' The Finally block restores the default cursor even when the report fails.
            Cursor = Cursors.WaitCursor
            Dim iRptView As New frmReportView()
            iRptView.ShowSourceReport("Sources\Book", mudtSource.SourceID)
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Case-insensitive membership test; for example "UniformResourceLocator" matches
    ''' "uniformresourcelocator". An empty formats array gives False.
    ''' </summary>
    Private Function getDataPresent(ByVal ftype As String, ByVal formats As String()) As Boolean
        ' See if the specified ftype is in the formats list.
        ftype = ftype.ToLower
        For Each s As String In formats
            If ftype = s.ToLower Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Picks the drag effect. File drops get All when the source allows every effect, otherwise
    ''' Copy when any effect is allowed. URLs get Link. For text, holding Ctrl gives Copy; otherwise
    ''' the first effect the source allows, in the order Copy, Link, Move.
    ''' </summary>
    Private Sub txtQuickCapture_DragEnter(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.DragEventArgs) _
                                          Handles txtQuickCapture.DragEnter, txtEvaluationOfSource.DragEnter, txtRemarks.DragEnter
        Dim ok As DragDropEffects = e.AllowedEffect

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            If (ok And DragDropEffects.All) = DragDropEffects.All Then
                e.Effect = DragDropEffects.All
            ElseIf (ok And Not DragDropEffects.None) <> DragDropEffects.None Then
                e.Effect = DragDropEffects.Copy
            ElseIf (ok And Not DragDropEffects.None) <> DragDropEffects.None Then
                e.Effect = DragDropEffects.Move
            End If
        ElseIf getDataPresent("UniformResourceLocator", e.Data.GetFormats) Then
            e.Effect = (DragDropEffects.Link)
        Else
            If (e.Data.GetDataPresent(System.Windows.Forms.DataFormats.StringFormat)) Then
                ' Bit 8 of KeyState is the Ctrl key in Windows Forms drag events.
                If (e.KeyState And 8) = 8 Then
                    e.Effect = DragDropEffects.Copy
                ElseIf (ok And DragDropEffects.Copy) <> DragDropEffects.None Then
                    e.Effect = DragDropEffects.Copy
                ElseIf (ok And DragDropEffects.Link) <> DragDropEffects.None Then
                    e.Effect = DragDropEffects.Link
                ElseIf (ok And DragDropEffects.Move) <> DragDropEffects.None Then
                    e.Effect = DragDropEffects.Move
                End If
            ElseIf getDataPresent(DataFormats.Text, e.Data.GetFormats) Or getDataPresent(DataFormats.UnicodeText, e.Data.GetFormats) Then
                If (e.KeyState And 8) = 8 Then
                    e.Effect = DragDropEffects.Copy
                ElseIf (ok And DragDropEffects.Copy) <> DragDropEffects.None Then
                    e.Effect = DragDropEffects.Copy
                ElseIf (ok And DragDropEffects.Link) <> DragDropEffects.None Then
                    e.Effect = DragDropEffects.Link
                ElseIf (ok And DragDropEffects.Move) <> DragDropEffects.None Then
                    e.Effect = DragDropEffects.Move
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Text dropped on either box is written into txtQuickCapture. It replaces the box when the box
    ''' is empty and otherwise goes on a new line. StringFormat is checked first, then UnicodeText,
    ''' then Text.
    ''' </summary>
    Private Sub txtQuickCapture_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtQuickCapture.DragDrop, txtRemarks.DragDrop
        Try
            Dim blnURLCopied As Boolean = False

            'file copying from out of the application
            If (e.Data.GetDataPresent(DataFormats.StringFormat)) Then
                If txtQuickCapture.Text = String.Empty Then
                    txtQuickCapture.Text = e.Data.GetData(DataFormats.StringFormat).ToString
                    blnURLCopied = True
                Else
                    txtQuickCapture.Text = txtQuickCapture.Text & vbCrLf & e.Data.GetData(DataFormats.StringFormat).ToString
                    blnURLCopied = True
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.UnicodeText) Then
                If txtQuickCapture.Text = String.Empty Then
                    txtQuickCapture.Text = e.Data.GetData(DataFormats.UnicodeText)
                    blnURLCopied = True
                Else
                    txtQuickCapture.Text = txtQuickCapture.Text & vbCrLf & e.Data.GetData(DataFormats.UnicodeText)
                    blnURLCopied = True
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.Text) Then
                If txtQuickCapture.Text = String.Empty Then
                    txtQuickCapture.Text = e.Data.GetData(DataFormats.Text)
                    blnURLCopied = True
                Else
                    txtQuickCapture.Text = txtQuickCapture.Text & vbCrLf & e.Data.GetData(DataFormats.Text)
                    blnURLCopied = True
                End If
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the picture only once the form is visible. ShowModal makes sure an updated record
    ''' reaches here with a file only if that file is a picture.
    ''' </summary>
    Private Sub frmSourceBook_Shown(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles MyBase.Shown
        If mudtSource.DigitalFile <> Nothing And mudtSource.FileType = "Picture" Then
            viewDigitalFiles.PictureShow(mudtSource.DigitalFile)
        End If
    End Sub

    ''' <summary>
    ''' Opens the repository editor, in add mode for -1 and in update mode for any other ID. The
    ''' repository dictionary is reloaded and the combo reselected only when the editor closed OK
    ''' for an existing ID. A non-numeric iID makes CInt throw, which the handler reports.
    ''' </summary>
    Public Sub OpenRepository(ByVal iID As Object) Implements IErepositoryHoster.OpenRepository
        Try
            Dim lngID As Integer = CInt(iID)
            Dim frmProperty As New frmRepository()

            If lngID = -1 Then
                frmProperty.ShowModal(frmMain.enmActionTypes.atAdd, lngID, False)
            Else
                frmProperty.ShowModal(frmMain.enmActionTypes.atUpdate, lngID, False)
            End If

            If frmProperty.IsClosedOK And lngID > -1 Then
                mdsRepository = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRepository)
                MCommon.ComboInit(cboRepository, mdsRepository, "IDAR", "Repository")

                Me.cboRepository.SelectedValue = lngID
            End If

            frmProperty.Close()
            frmProperty = Nothing
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub uitabBottom_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabBottom.SelectedTabChanged
        ' Moves focus into the text box of whichever bottom tab is now selected.
        If UiTabPageCapture.Selected Then
            txtQuickCapture.Focus()
        ElseIf UiTabPageRemarks.Selected Then
            txtRemarks.Focus()
        End If
    End Sub

    Private Sub uitabBottom_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uitabBottom.Enter
        ' Same focus rule when the bottom tab control is entered, so typing goes straight into the
        ' visible box.
        If UiTabPageCapture.Selected Then
            txtQuickCapture.Focus()
        ElseIf UiTabPageRemarks.Selected Then
            txtRemarks.Focus()
        End If
    End Sub
#End Region

End Class
