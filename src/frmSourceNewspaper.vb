' A modal dialog for adding, editing or deleting a newspaper source record, with its lookup
' combos, remarks, quick-capture text and attached digital files. ShowModal sets up controls and
' lookup tables, loads an existing record into the form and the digital files view for an update,
' then blocks in ShowDialog. The Exit and Report buttons collect the form into mudtSource through
' FormDataGet and hand it to DataManage, which adds, updates or deletes through CBLDoc.
' mblnValueChange, combined with the digital files view's own ValueChange flag, decides whether
' anything is saved and whether closing asks to save. The quick-capture box accepts dragged text
' and appends each drop on a new line.
Imports VB = Microsoft.VisualBasic.DateAndTime
Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.IO

''' <summary>
''' Implements IErepositoryHoster so that a repository editor can be opened from this form through
''' OpenRepository.
''' </summary>
Public Class frmSourceNewspaper
    Implements IErepositoryHoster

#Region "Constants"
    Private Const MODULE_NAME As String = "frmSourceNewspaper"
#End Region 'Constants

#Region "membervariables"
    'Indicates that value has been changed in the form
    Public mblnValueChange As Boolean

    'Current action type
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    'Type of document displayed in this form
    Private menmDocType As CBLDoc.DocTypeEnum
    'Indicates that form is closed with "OK" button
    Private mblnIsClosedOK As Boolean
    'Current source UDT
    Private mudtSource As CBLDoc.Source
    ''' <summary>
    ''' Dictionary loader used by ControlsInit to fill the lookup tables and by OpenRepository to
    ''' reload the repository list.
    ''' </summary>
    Private mclsDict As New CBLDictionary
    Private mstrImageFilePath As String

#End Region

#Region "Properties"

    Public ReadOnly Property IsClosedOK() As Boolean
        Get
            Return mblnIsClosedOK
        End Get
    End Property

#End Region

#Region "Shared constants"
    ''' <summary>
    ''' Bit of DragEventArgs.KeyState that is set while the Ctrl key is held down.
    ''' </summary>
    Private Const CtrlMask As Byte = 8
#End Region

#Region "Member variables"
    'Local drop down lists tables
    Public mdsCity As DataSet
    ''' <summary>
    ''' Each table is bound to a combo in ControlsInit; mdsCreator is loaded from the same name
    ''' dictionary as mdsName.
    ''' </summary>
    Public mdsCountry As DataSet
    Public mdsState As DataSet
    Public mdsRepository As DataSet
    Public mdsLocation As DataSet
    Public mdsName As DataSet
    Public mdsCreator As DataSet
    Public mdsMediaType As DataSet
#End Region

    '   Private variables
    Private mintSourceID As Integer = -1

    ''' <summary>
    ''' ControlsInit must run before FormDataFill, because SelectedValue can only match items once
    ''' the combos are bound. SourceID is ByRef and receives mintSourceID after the dialog closes:
    ''' -1, unless an add was saved, in which case it holds the new ID.
    ''' </summary>
    Public Sub ShowModal(ByVal ActionType As Clooz.frmMain.enmActionTypes, Optional ByVal DocType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, Optional ByVal DocumentID As String = "", Optional ByRef SourceID As Integer = -1, Optional ByVal bCanDelete As Boolean = True)
        Dim clsDoc As CBLDoc
        Dim udtSource As CBLDoc.Source

        ' Must be stored before ControlsInit, which passes it to DocumentTypeComboFill.
        menmDocType = DocType

        ControlsInit()
        ' Registered with True here; the Closing handler removes the handlers with False once the
        ' close is not cancelled.
        AddHandlerToComboEditBox(Me, True)


        'Set current action
        Select Case ActionType
            ' For a new record only the document type is seeded, and the digital files view starts
            ' empty under ID -1.
            Case Is = frmMain.enmActionTypes.atAdd
                'Set default parameters
                mudtSource.DocumentTypeID = DocType
                Me.viewDigitalFiles.LoadViewNew(-1, DigitalFilesView.eRefType.Source, Me.picImage, Nothing)
            Case Is = frmMain.enmActionTypes.atUpdate
                clsDoc = New CBLDoc
                ' The If operator returns udtSource, a default local, when SourceGet returns
                ' Nothing.
                mudtSource = CType(If(clsDoc.SourceGet(menmDocType, DocumentID), udtSource), CBLDoc.Source)

                ' Only picture files are kept; for any other file type both DigitalFile and
                ' FileType are blanked before the view loads.
                If mudtSource.FileType <> "Picture" Then
                    mudtSource.DigitalFile = ""
                    mudtSource.FileType = ""
                End If
                Me.viewDigitalFiles.LoadView(mudtSource.SourceID, DigitalFilesView.eRefType.Source, Me.picImage, mudtSource.DigitalFile)

                FormDataFill(mudtSource)
            ' Delete returns before the dialog is shown, so the form never appears and the
            ' caller's SourceID is left unchanged.
            Case Is = frmMain.enmActionTypes.atDelete
                Exit Sub
        End Select
        ' The setter also enables or disables the controls and keeps the source number read-only.
        CurrentActionType = ActionType

        ' Reset after the form has been filled, so the dialog opens with no pending change.
        mblnValueChange = False

        txtLocation.Select()
        mblnIsClosedOK = False
        mintSourceID = -1
        btnDelete.Enabled = bCanDelete
        btnDelete.Visible = bCanDelete
        ' Blocks until the form closes; mintSourceID is read only afterwards.
        Me.ShowDialog()
        SourceID = mintSourceID
    End Sub
    Private Sub ControlsInit()
        Dim thisForm As Form

        thisForm = Me
        ' Clears every control first, so nothing from an earlier use of the form remains.
        MCommon.FormDataClear(thisForm)
        ' These limits cap what the user can type into each field.
        Me.txtArticleTitle.MaxLength = 255
        Me.txtLocation.MaxLength = 100
        Me.txtVolume.MaxLength = 10
        Me.txtRemarks.MaxLength = 65535
        Me.txtCall.MaxLength = 255
        Me.txtSourceTitle.MaxLength = 255
        Me.txtSourceNo.MaxLength = 10
        Me.txtDay.MaxLength = 10
        Me.txtYear.MaxLength = 10
        Me.txtCost.MaxLength = 10
        Me.txtItem2.MaxLength = 100
        Me.txtCall2.MaxLength = 100
        Me.txtRoll.MaxLength = 10
        Me.txtCD.MaxLength = 10
        Me.txtLabel.MaxLength = 255
        Me.txtQuickCapture.MaxLength = 65535
        Me.txtURL.MaxLength = 65535
        Me.cboAuthor.TextBox.MaxLength = 100
        Me.cboCountry.TextBox.MaxLength = 100
        Me.cboState.TextBox.MaxLength = 100
        Me.cboCity.TextBox.MaxLength = 100
        Me.cboCDPublisher.TextBox.MaxLength = 100
        Me.cboLocation.TextBox.MaxLength = 100
        Me.cboPublisher.TextBox.MaxLength = 100

        'Init dictionaries
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsRepository = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRepository)
        mdsName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmName)
        mdsCreator = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmName)
        mdsLocation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmLocation)
        mdsMediaType = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmMediaType)

        'Fill month combo
        MonthComboFill(Me.cboMonth)

        ' Months are indexed from 0 in the combo, so PublMonth 3 selects index 2; a PublMonth of 0
        ' gives index -1, which means no selection.
        If Trim(mudtSource.PublMonth).Length > 0 Then
            cboMonth.SelectedIndex = mudtSource.PublMonth - 1
        End If

        'Init combos
        ComboInit(Me.cboCountry, Me.mdsCountry, "CountryID", "Country")
        ComboInit(Me.cboState, Me.mdsState, "StateID", "State")
        ComboInit(cboCity, Me.mdsCity, "CityID", "City")
        ComboInit(Me.cboCDPublisher, Me.mdsName, "NameID", "Name")
        ComboInit(Me.cboRepository, Me.mdsRepository, "IDAR", "Repository")
        ComboInit(Me.cboAuthor, Me.mdsName, "NameID", "Name")
        ComboInit(Me.cboLocation, Me.mdsLocation, "IDLR", "Location")
        ComboInit(Me.cboPublisher, Me.mdsName, "NameID", "Name")
        ComboInit(Me.cboMediaType, Me.mdsMediaType, "ID", "MediaType")

        'Fill document types
        DocumentTypeComboFill(Me.cboDocumentType, menmDocType)
        Me.Text = "Newspaper"
    End Sub

    ''' <summary>
    ''' An ID of 0 means none and is mapped to Nothing, which leaves the combo empty; for example
    ''' CityID 12 selects the city whose CityID is 12, while CityID 0 selects nothing.
    ''' </summary>
    Private Sub FormDataFill(ByVal iSource As CBLDoc.Source)

        'Set mudtsource values to form
        cboCity.SelectedValue = IIf(iSource.CityID = 0, Nothing, iSource.CityID)
        cboCountry.SelectedValue = IIf(iSource.CountryID = 0, Nothing, iSource.CountryID)
        cboState.SelectedValue = IIf(iSource.StateID = 0, Nothing, iSource.StateID)
        cboCDPublisher.SelectedValue = IIf(iSource.CDPublisherID = 0, Nothing, iSource.CDPublisherID)
        cboAuthor.SelectedValue = IIf(iSource.AuthorID = 0, Nothing, iSource.AuthorID)
        cboRepository.SelectedValue = IIf(iSource.IDAR = 0, Nothing, iSource.IDAR)
        cboMonth.SelectedValue = IIf(iSource.PublMonth = 0, Nothing, iSource.PublMonth)
        ' Assigned without the zero check, since every record carries a document type.
        cboDocumentType.SelectedValue = iSource.DocumentTypeID
        cboLocation.SelectedValue = IIf(iSource.IDLR = 0, Nothing, iSource.IDLR)
        cboPublisher.SelectedValue = IIf(iSource.PublisherID = 0, Nothing, iSource.PublisherID)
        cboMediaType.SelectedValue = IIf(iSource.MediaTypeID = 0, Nothing, iSource.MediaTypeID)

        txtLocation.Text = iSource.SourceLocation
        txtCost.Text = iSource.Cost
        txtSourceTitle.Text = iSource.SourceTitle
        ' Shown in txtSourceNo, which the CurrentActionType setter always disables.
        txtSourceNo.Text = CStr(iSource.SourceID)
        txtCall.Text = iSource.SrcCallNum
        txtCall2.Text = iSource.CDCallNumber
        txtItem2.Text = iSource.CDItemNumber
        txtRoll.Text = iSource.SrcRollNum
        txtCD.Text = iSource.SrcMPub
        txtLabel.Text = iSource.SourceLabel
        txtRemarks.Text = iSource.SrcNote
        txtArticleTitle.Text = iSource.ArticleTitle
        txtYear.Text = iSource.Year
        txtVolume.Text = iSource.VolumeNumber
        txtDay.Text = iSource.PublDay
        txtQuickCapture.Text = iSource.BulkCapture
        txtCreditLine.Text = iSource.CreditLine
        txtURL.Text = iSource.Location
        txtCDPublYear.Text = iSource.CDPublYear
    End Sub

    ''' <summary>
    ''' Add and Update enable every control; Delete disables them all except the top tab and Cancel.
    ''' In every mode the source number stays disabled.
    ''' </summary>
    Private Property CurrentActionType() As Clooz.frmMain.enmActionTypes
        Get
            Return menmActionType
        End Get
        Set(ByVal Value As Clooz.frmMain.enmActionTypes)
            Select Case Value
                Case Is = frmMain.enmActionTypes.atAdd
                    menmActionType = frmMain.enmActionTypes.atAdd
                    FormControlsEnabled(Me) = True
                Case Is = frmMain.enmActionTypes.atUpdate
                    menmActionType = frmMain.enmActionTypes.atUpdate
                    FormControlsEnabled(Me) = True
                Case Is = frmMain.enmActionTypes.atDelete
                    menmActionType = frmMain.enmActionTypes.atDelete
                    FormControlsEnabled(Me) = False
                    Me.uitabTop.Enabled = True
                    Me.btnCancel.Enabled = True
            End Select
            Me.txtSourceNo.Enabled = False
        End Set
    End Property

    ''' <summary>
    ''' Clearing the flag alone does not stop the save prompt, because the Closing handler also
    ''' checks the digital files view's ValueChange.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        mblnIsClosedOK = False
        Me.Close()
    End Sub

    Private Sub btnDeleteSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim intAns As Integer

        Try
            ' Button2 makes No the default, so pressing Enter does not delete.
            intAns = MessageBox.Show("Are you sure you want to delete this source?", "Delete Source", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If intAns = vbYes Then
                mblnValueChange = False
                Me.viewDigitalFiles.ClearList()
                ' The delete in DataManage does not depend on mblnValueChange, so it always runs
                ' here.
                DataManage(frmMain.enmActionTypes.atDelete, mudtSource)
                CurrentActionType = frmMain.enmActionTypes.atDelete

                'Just make sure of these variables
                mblnIsClosedOK = False
                Me.Close()
            End If
        Catch ex As Exception
            ' The message names the type and method that threw, taken from the exception's
            ' TargetSite.
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                    ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Resets mudtSource as well as the controls, so the next FormDataGet starts from an empty
    ''' record.
    ''' </summary>
    Public Sub FormDataClear()
        Dim thisForm As Form = Me
        MCommon.FormDataClear(thisForm)
        Me.mudtSource = New CBLDoc.Source()
    End Sub

    ''' <summary>
    ''' Add and Update write only when mblnValueChange is set; Delete runs whatever the flag says.
    ''' </summary>
    Private Sub DataManage(ByVal iActionType As frmMain.enmActionTypes, ByRef iSource As CBLDoc.Source)
        Select Case iActionType
            Case Is = frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    Dim clsDoc As CBLDoc
                    clsDoc = New CBLDoc
                    ' The new ID is one above the current maximum, so if the maximum is 41 the
                    ' record gets 42 and FilingRef becomes "42".
                    iSource.SourceID = clsDoc.MaxSourceCloozeIDGet + 1
                    iSource.LegacyID = 0
                    iSource.UpdateDate = Now.Date
                    iSource.UpdatedBy = gstrUserName
                    iSource.FilingRef = CStr(iSource.SourceID)


                    ' mintSourceID is used to do something else
                    mintSourceID = iSource.SourceID

                    ' The record is stored before the digital files are saved, because SaveAll
                    ' needs the new SourceID.
                    clsDoc.SourceManage(frmMain.enmActionTypes.atAdd, iSource)
                    ' The global gintLastAddedRecordId is set so other code can find the record
                    ' just added.
                    gintLastAddedRecordId = mintSourceID
                    Me.viewDigitalFiles.SaveAll(iSource.SourceID)
                End If
            Case Is = frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    Dim clsDoc As CBLDoc = New CBLDoc
                    ' A SourceID of 0 means the record was never loaded, so the update is refused.
                    If iSource.SourceID = 0 Then
                        MsgBox("Document ID is empty, can't save record.", vbExclamation, "Error")
                        Exit Sub
                    End If
                    clsDoc.SourceManage(frmMain.enmActionTypes.atUpdate, iSource)
                End If
            Case Is = frmMain.enmActionTypes.atDelete
                DeleteSourceByID(iSource.SourceID)
        End Select
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim iSource As CBLDoc.Source
        Try
            ' In Delete mode the button does nothing, since the record has already been removed.
            If menmActionType <> frmMain.enmActionTypes.atDelete Then
                ' Source Title is the one required field; the check stops before anything is
                ' saved.
                If txtSourceTitle.Text = "" Then
                    MsgBox("Please enter Source Title to save record or press Esc button to discard record.", vbOKOnly, "Invalid Entry")
                    Exit Sub
                End If
                iSource = New CBLDoc.Source
                'Get data from the form
                iSource = FormDataGet()
                DataManage(menmActionType, iSource)
                ' Both change flags are cleared before Close so the Closing handler does not ask
                ' to save again.
                mblnValueChange = False
                Me.viewDigitalFiles.ValueChange = False
                mblnIsClosedOK = True
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                    ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Writes every field into mudtSource and returns it, so the fields that have no control, such
    ''' as SourceID, keep their loaded values.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Source
        ' In Add mode the type passed to ShowModal is kept; otherwise the type comes from the
        ' combo.
        mudtSource.DocumentTypeID = IIf(menmActionType = frmMain.enmActionTypes.atAdd, mudtSource.DocumentTypeID, cboDocumentType.SelectedValue)

        mudtSource.UpdateDate = Now.Date
        mudtSource.UpdatedBy = gstrUserName
        mudtSource.SourceLocation = Me.txtLocation.Text.Trim
        mudtSource.Cost = Me.txtCost.Text.Trim
        mudtSource.SourceTitle = Me.txtSourceTitle.Text.Trim
        mudtSource.CDCallNumber = Me.txtCall2.Text.Trim
        mudtSource.CDItemNumber = Me.txtItem2.Text.Trim
        mudtSource.SrcRollNum = Me.txtRoll.Text.Trim
        mudtSource.SrcMPub = Me.txtCD.Text.Trim
        mudtSource.SourceLabel = Me.txtLabel.Text.Trim
        mudtSource.SrcNote = Me.txtRemarks.Text.Trim

        mudtSource.ArticleTitle = Me.txtArticleTitle.Text.Trim
        mudtSource.Year = Me.txtYear.Text.Trim
        mudtSource.VolumeNumber = Me.txtVolume.Text.Trim
        mudtSource.SrcCallNum = Me.txtCall.Text.Trim
        mudtSource.PublDay = Me.txtDay.Text.Trim
        mudtSource.BulkCapture = Me.txtQuickCapture.Text.Trim
        mudtSource.CreditLine = Me.txtCreditLine.Text.Trim
        mudtSource.Location = Me.txtURL.Text.Trim
        mudtSource.CDPublYear = Me.txtCDPublYear.Text.Trim

        'Set combos ID values
        mudtSource.CityID = CInt(IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue))
        ' As for the city above, an empty combo text stores 0, the value FormDataFill maps back to
        ' no selection; otherwise the selected ID is converted to Integer.
        mudtSource.CountryID = CInt(IIf(cboCountry.Text.Length = 0, 0, cboCountry.SelectedValue))
        mudtSource.StateID = CInt(IIf(cboState.Text.Length = 0, 0, cboState.SelectedValue))
        mudtSource.CDPublisherID = CInt(IIf(cboCDPublisher.Text.Length = 0, 0, cboCDPublisher.SelectedValue))
        mudtSource.AuthorID = CInt(IIf(cboAuthor.Text.Length = 0, 0, cboAuthor.SelectedValue))
        ' Gets the author's selected value, or Nothing when the author combo is empty.
        mudtSource.LegacySrcAuthor = IIf(cboAuthor.Text.Length = 0, Nothing, cboAuthor.SelectedValue)
        mudtSource.IDAR = CInt(IIf(cboRepository.Text.Length = 0, 0, cboRepository.SelectedValue))
        mudtSource.PublMonth = CInt(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue))
        mudtSource.PublisherID = CInt(IIf(cboPublisher.Text.Length = 0, 0, cboPublisher.SelectedValue))
        mudtSource.IDLR = CInt(IIf(cboLocation.Text.Length = 0, 0, cboLocation.SelectedValue))
        mudtSource.MediaTypeID = CInt(IIf(cboMediaType.Text.Length = 0, 0, cboMediaType.SelectedValue))

        ' Choosing another preferred image counts as a change even if no text field was edited, so
        ' DataManage will then save.
        If mudtSource.DigitalFile <> Me.viewDigitalFiles.PreferredImage Then
            mblnValueChange = True
        End If

        mudtSource.DigitalFile = Me.viewDigitalFiles.PreferredImage
        ' FileType becomes "Picture" only when an image is set; an empty preferred image leaves
        ' FileType as it was.
        If Not String.IsNullOrEmpty(mudtSource.DigitalFile) Then
            mudtSource.FileType = "Picture"
        End If

        'Get graphic file
        Try
            ' The thumbnail is rebuilt, with 100 as the size argument, only when the file exists;
            ' if that fails the user is told, and the record is still returned without a new
            ' thumbnail.
            If mudtSource.FileType = "Picture" And IO.File.Exists(mudtSource.DigitalFile) Then
                mudtSource.Thumbnail = cDBImage.CreateThumbnailBytes(mudtSource.DigitalFile, 100)
            End If
        Catch ex As Exception
            MsgBox("Image file '" & mudtSource.DigitalFile & "' is inaccessible or wrong format.")
        End Try

        Return mudtSource
    End Function

    Private Sub frmSourceNewspaper_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Changes made in the digital files view count as unsaved data too.
            mblnValueChange = mblnValueChange Or Me.viewDigitalFiles.ValueChange

            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbNewLine & _
                                  "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    ' Answering Yes cancels the close and keeps the form open so the user can save
                    ' with Exit.
                    e.Cancel = True
                ElseIf Me.viewDigitalFiles.ValueChange And Me.menmActionType = frmMain.enmActionTypes.atAdd Then
                    Me.viewDigitalFiles.ClearList()
                End If
            End If
            ' The handlers are removed only when the form really closes, because after a cancel
            ' the combos are still in use.
            If Not e.Cancel Then
                AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                    ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub btnRepository_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRepository.Click
        ' An ID of -1 opens the repository editor in Add mode.
        OpenRepository(-1)
    End Sub

    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Dim thisReport As frmReportView
        Try

            ' Unsaved changes are stored first so the report reads the current data; in Delete
            ' mode nothing is saved.
            If mblnValueChange And menmActionType <> frmMain.enmActionTypes.atDelete Then
                If txtSourceTitle.Text = "" Then
                    MsgBox("Please enter Source Title to save record or press Esc button to discard record.", vbOKOnly, "Invalid Entry")
                    Exit Sub
                End If
                Dim iSource As CBLDoc.Source
                iSource = New CBLDoc.Source
                'Get data from the form
                iSource = FormDataGet()
                DataManage(menmActionType, iSource)
                mudtSource = iSource
                ' After a save the form moves to Update mode, so a later Exit updates this record
                ' instead of adding another one.
                CurrentActionType = frmMain.enmActionTypes.atUpdate
                mblnValueChange = False
            End If
            Me.Cursor = Cursors.WaitCursor
            thisReport = New frmReportView()
            ' The report is shown for mudtSource.SourceID, which after an add is the new ID.
            thisReport.ShowSourceReport("Sources\Newspaper", mudtSource.SourceID)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                    ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Runs on every path, so the wait cursor is always removed.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Case-insensitive check of whether ftype appears in formats; for example "text" matches
    ''' "Text".
    ''' </summary>
    Private Function getDataPresent(ByVal ftype As String, ByVal formats As String()) As Boolean
        Dim format As String
        ftype = ftype.ToLower()
        For Each format In formats
            If ftype = format.ToLower() Then Return True
        Next

        Return False
    End Function

    Private Sub txtQuickCapture_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtQuickCapture.DragDrop
        Dim iValueChange As Boolean = False

        Try

            ' Formats are tried in this order: string, then Unicode text, then plain text. Dropped
            ' text replaces an empty box; otherwise it is appended on a new line.
            If e.Data.GetDataPresent(DataFormats.StringFormat) Then
                If txtQuickCapture.Text = String.Empty Then
                    txtQuickCapture.Text = e.Data.GetData(DataFormats.StringFormat).ToString()
                    iValueChange = True
                Else
                    txtQuickCapture.Text = txtQuickCapture.Text & vbNewLine & e.Data.GetData(DataFormats.StringFormat).ToString()
                    iValueChange = True
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.UnicodeText) Then
                If txtQuickCapture.Text = String.Empty Then
                    txtQuickCapture.Text = e.Data.GetData(DataFormats.UnicodeText)
                    iValueChange = True
                Else
                    txtQuickCapture.Text = txtQuickCapture.Text & vbNewLine & e.Data.GetData(DataFormats.UnicodeText)
                    iValueChange = True
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.Text) Then
                If txtQuickCapture.Text = String.Empty Then
                    txtQuickCapture.Text = e.Data.GetData(DataFormats.Text)
                    iValueChange = True
                Else
                    txtQuickCapture.Text = txtQuickCapture.Text & vbNewLine & e.Data.GetData(DataFormats.Text)
                    iValueChange = True
                End If
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                    ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' File drops get All when the source allows it, else Copy. URL drops get Link. Text drops get
    ''' Copy when Ctrl is held, else the first of Copy, Link, Move the source allows.
    ''' </summary>
    Private Sub txtQuickCapture_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtQuickCapture.DragEnter
        Dim okDragDropEffects As DragDropEffects

        okDragDropEffects = e.AllowedEffect
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' All combines every effect flag, so it is chosen only when the source allows all of
            ' them.
            If (okDragDropEffects And DragDropEffects.All) = DragDropEffects.All Then
                e.Effect = DragDropEffects.All
            ElseIf okDragDropEffects <> DragDropEffects.None Then
                e.Effect = DragDropEffects.Copy
            ElseIf okDragDropEffects <> DragDropEffects.None Then
                e.Effect = DragDropEffects.Move
            End If
        ElseIf getDataPresent("UniformResourceLocator", e.Data.GetFormats()) Then
            e.Effect = DragDropEffects.Link
        ElseIf e.Data.GetDataPresent(DataFormats.StringFormat) Then
            ' With Ctrl held down a text drop is always a copy; otherwise the first of Copy, Link
            ' and Move that the source allows is used.
            If (e.KeyState And Me.CtrlMask) = Me.CtrlMask Then
                e.Effect = DragDropEffects.Copy
            ElseIf (okDragDropEffects And DragDropEffects.Copy) <> 0 Then
                e.Effect = DragDropEffects.Copy
            ElseIf (okDragDropEffects And DragDropEffects.Link) <> 0 Then
                e.Effect = DragDropEffects.Link
            ElseIf (okDragDropEffects And DragDropEffects.Move) <> 0 Then
                e.Effect = DragDropEffects.Move
            End If
        ElseIf getDataPresent(DataFormats.Text, e.Data.GetFormats()) Or getDataPresent(DataFormats.UnicodeText, e.Data.GetFormats()) Then
            If (e.KeyState And Me.CtrlMask) = Me.CtrlMask Then
                e.Effect = DragDropEffects.Copy
            ElseIf (okDragDropEffects And DragDropEffects.Copy) <> 0 Then
                e.Effect = DragDropEffects.Copy
            ElseIf (okDragDropEffects And DragDropEffects.Link) <> 0 Then
                e.Effect = DragDropEffects.Link
            ElseIf (okDragDropEffects And DragDropEffects.Move) <> 0 Then
                e.Effect = DragDropEffects.Move
            End If
        End If
    End Sub

    Private Sub frmSourceNewspaper_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The picture is shown once the form is visible, and only for records whose file is a
        ' picture.
        If Not String.IsNullOrEmpty(mudtSource.DigitalFile) And mudtSource.FileType = "Picture" Then
            Me.viewDigitalFiles.PictureShow(mudtSource.DigitalFile)
        End If
    End Sub

    Public Sub OpenRepository(ByVal iID As Object) Implements IErepositoryHoster.OpenRepository
        Dim frmRepository As frmRepository
        Dim intID As Integer
        Try
            intID = CInt(iID)
            frmRepository = New Clooz.frmRepository
            ' -1 opens the editor in Add mode; any other ID opens that repository for update.
            If intID = -1 Then
                frmRepository.ShowModal(frmMain.enmActionTypes.atAdd, intID, False)
            Else
                frmRepository.ShowModal(frmMain.enmActionTypes.atUpdate, intID, False)
            End If
            ' The repository list is reloaded and the ID reselected only when the editor closed
            ' with OK for an existing repository.
            If frmRepository.IsClosedOK And intID > -1 Then
                'Refresh combo box
                mdsRepository = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRepository)
                ComboInit(cboRepository, mdsRepository, "IDAR", "Repository")
                cboRepository.SelectedValue = intID
            End If
            ' The editor is closed and released after its modal session ends.
            frmRepository.Close()
            frmRepository = Nothing
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                    ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


    Private Sub uitabBottom_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabBottom.SelectedTabChanged
        ' Focus follows the selected bottom tab, so the user can type into its text box straight
        ' away.
        If UiTabPageCapture.Selected Then
            txtQuickCapture.Focus()
        ElseIf UiTabPageRemarks.Selected Then
            txtRemarks.Focus()
        End If
    End Sub

    Private Sub uitabBottom_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uitabBottom.Enter
        ' Same focus rule as on a tab change, applied when the tab control is entered.
        If UiTabPageCapture.Selected Then
            txtQuickCapture.Focus()
        ElseIf UiTabPageRemarks.Selected Then
            txtRemarks.Focus()
        End If
    End Sub

End Class
