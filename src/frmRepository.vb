Imports System.Data.OleDb

Public Class frmRepository
  Public mblnValueChange As Boolean
  Private mblnDataNeedReRead As Boolean = False
  Private mintDocumentID As Integer
  Private menmActionTypes As frmMain.enmActionTypes
  Private mblnIsClosedOK As Boolean
  Private mstrFileType As String

  ''' <summary>
  ''' Bit 8 of DragEventArgs.KeyState is the CTRL key.
  ''' </summary>
  Private Const CtrlMask As Byte = 8

#Region "Form Necessities"
  Public Overloads Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, _
          Optional ByRef DocumentID As Integer = -1, _
          Optional ByVal bCanDelete As Boolean = True)
    'This will be the way of setting the document type (e.g. Article, Image, Repository).
    '  You must use the Enumerations in the frmMain, a Public form, to make sure that
    '  they are standard across the program.
    '  NOTE THAT SOME DOCUMENT TYPES HAVE MORE THAN ONE ACTION BUTTON.  
    '  HOWEVER, THE ACTION BUTTON IS UNIQUE.  If you these with shared buttons, 
    '  then you can limit by evaluating their value being less than a certain value.
    '  e.g. ==>  If ActionType < frmMain.enmActionType.atViewOnly then....  <==
    MCommon.PrintControlsList(Me, True)
    menmActionTypes = ActionType
    mintDocumentID = DocumentID
    ControlsInit()
    ' The handlers attached here are removed in FormClosing.
    Call MComboFly.AddHandlerToComboEditBox(Me, True) 'control-a (select all), delete start and Enter start processing.

    Select Case menmActionTypes
      Case frmMain.enmActionTypes.atAdd
        viewDigitalFiles.LoadViewNew(-1, DigitalFilesView.eRefType.Repository, Nothing)
        Me.btnDelete.Visible = False
      Case frmMain.enmActionTypes.atUpdate
        Me.btnDelete.Visible = True  'if update, allow delete
        viewDigitalFiles.LoadView(DocumentID, DigitalFilesView.eRefType.Repository, Nothing, "")
        FormDataFill()
      Case frmMain.enmActionTypes.atDelete
        'delete processing is done in the Repository Refernces view.
        'NOTE TO EMPLOYEE:  This is an example of a document type that has
        '   more than one action button, but only ONE unique type of action being taken.
        '   (don't modify this function).
        Exit Sub
    End Select
    'if you add a change, set the mBlnValueChange to true. If not, then keep close button

    mblnValueChange = False
    Me.txtRepository.Select()
    Me.mblnIsClosedOK = False
    '--------------------------------------------------------------------
    'Change these codes as needed
    'turn off the use of the primary finker since  no extra tables are URL capable
    Me.viewDigitalFiles.btnDFPrimary.Enabled = False
    Me.viewDigitalFiles.btnDFPrimary.Visible = False
    ' These two lines run after the Select Case and decide the final state of the delete button in
    ' every mode that reaches them.
    Me.btnDelete.Enabled = bCanDelete  'bCanDelete can only hide the button, never show it in add mode
    Me.btnDelete.Visible = bCanDelete And menmActionTypes <> frmMain.enmActionTypes.atAdd
    '--------------------------------------------------------------------
    Me.ShowDialog()
    ' The caller's ByRef DocumentID gets the new IDAR after an add. After cancel or update it
    ' keeps the value passed in.
    DocumentID = mintDocumentID
  End Sub
  Private Sub ControlsInit()

    'for runtime created controls, you must set the control properties in code.
    'Initialize controls and variables used in this instance
    Call FormDataClear(Me)

    'added 4/02/07
    Me.txtPhone2.MaxLength = 100
    Me.txtPhone.MaxLength = 100
    Me.txtEMailAddr.MaxLength = 100
    Me.txtAddress2.MaxLength = 255
    Me.txtURL.MaxLength = 255
    Me.txtPostal.MaxLength = 255
    Me.txtCountry.MaxLength = 100
    Me.txtState.MaxLength = 100
    Me.txtCity.MaxLength = 100
    Me.txtRepository.MaxLength = 100
    Me.txtAddress.MaxLength = 255
    Me.txtRemarks.MaxLength = 65535

    'put in individual form values.

    Me.Text = "Repository"

  End Sub


  ''' <summary>
  ''' This expects the row for mintDocumentID to exist, since Rows(0) fails on an empty result.
  ''' Appending "" turns DBNull fields into empty strings.
  ''' </summary>
  Private Sub FormDataFill()
    Dim datasetDetail As System.Data.DataSet
    datasetDetail = MCommon.gclsDAClooz.SQLExecute( _
              "Select * from tblAR where IDAR = " & CStr(mintDocumentID))

    'DO NOT SET mblnValueChange = True in this routine (validate2all)

    Me.txtRepository.Text = datasetDetail.Tables(0).Rows(0).Item("AddrName") & ""
    Me.txtAddress.Text = datasetDetail.Tables(0).Rows(0).Item("Address1") & ""
    Me.txtAddress2.Text = datasetDetail.Tables(0).Rows(0).Item("Address2") & ""
    Me.txtCity.Text = datasetDetail.Tables(0).Rows(0).Item("City") & ""
    Me.txtState.Text = datasetDetail.Tables(0).Rows(0).Item("State") & ""
    Me.txtPostal.Text = datasetDetail.Tables(0).Rows(0).Item("ZipCode") & ""
    Me.txtCountry.Text = datasetDetail.Tables(0).Rows(0).Item("Country") & ""
    Me.txtPhone.Text = datasetDetail.Tables(0).Rows(0).Item("Phone1") & ""
    Me.txtPhone2.Text = datasetDetail.Tables(0).Rows(0).Item("Phone2") & ""
    Me.txtEMailAddr.Text = datasetDetail.Tables(0).Rows(0).Item("Email") & ""
    Me.txtURL.Text = datasetDetail.Tables(0).Rows(0).Item("HomePage") & ""
    Me.txtRemarks.Text = datasetDetail.Tables(0).Rows(0).Item("AddrNotes") & ""
    '
    datasetDetail = Nothing
  End Sub

  Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnCancel.Click
    mblnValueChange = False

    ' Files added in add mode have no repository yet, so they are cleared on cancel. In update
    ' mode the list is left as it is.
    If Me.viewDigitalFiles.ValueChange And menmActionTypes = frmMain.enmActionTypes.atAdd Then
      Me.viewDigitalFiles.ClearList()
    End If

    Me.mblnIsClosedOK = False
    Me.Close()
  End Sub

  Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

    Try
      Dim sqlString As String = ""
      If Me.txtRepository.Text.Length = 0 Then
        MsgBox("Repository Name is empty.", MsgBoxStyle.Exclamation, "Invalid Entry")
        Me.txtRepository.Focus()
        Return
      End If

      Me.txtRepository.Text = Me.txtRepository.Text.Trim
      ' The order of these values must match the order of the ? placeholders in both SQL
      ' statements below. OleDb binds parameters by position and ignores the "?" names given to
      ' AddWithValue.
      Dim sqlValues() As String = {Me.txtRepository.Text, Me.txtAddress.Text, Me.txtAddress2.Text, _
              Me.txtCity.Text, Me.txtState.Text, Me.txtPostal.Text, Me.txtCountry.Text, _
              Me.txtPhone.Text, Me.txtPhone2.Text, Me.txtEMailAddr.Text, Me.txtURL.Text, _
              Me.txtRemarks.Text}
      Select Case menmActionTypes
        Case frmMain.enmActionTypes.atAdd
          sqlString = "insert into tblAR (AddrName, Address1, Address2, City, State, ZipCode, Country, Phone1, Phone2, Email, HomePage, AddrNotes) "
          sqlString = sqlString & "select ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"
        Case frmMain.enmActionTypes.atUpdate
          sqlString = "update tblAR set AddrName = ?, Address1 = ?, Address2 = ?, City = ?, State = ?, ZipCode = ?, " & _
                  "Country = ?, Phone1 = ?, Phone2 = ?, Email = ?, HomePage = ?, AddrNotes = ? "
          sqlString = sqlString & "where IDAR = " & CStr(mintDocumentID)
      End Select
      Dim tran As OleDbTransaction
      Dim cmd As OleDbCommand

      '(20081015) These transaction code blocks were moved from the sendsql module
      '               because the sendsql is called by other forms that are already within
      '               transaction code, thus causing multiple starting transactions.
      Try
        tran = MCommon.gclsDAClooz.Connection.BeginTransaction(IsolationLevel.ReadCommitted)

        cmd = MCommon.gclsDAClooz.Connection.CreateCommand()
        cmd.CommandText = sqlString
        For Each sqlValue As String In sqlValues
          cmd.Parameters.AddWithValue("?", sqlValue)
        Next
        cmd.Transaction = tran
        cmd.ExecuteNonQuery()
        tran.Commit()

        ' The identity is read only after Commit, so it refers to the committed insert.
        If menmActionTypes = frmMain.enmActionTypes.atAdd Then
          ' To Know what record was inserted, we need to get last ID.
          MCommon.gintLastAddedRecordId = MComboFly.CloozIdentityGet()
        End If
      Catch ex As Exception
        tran.Rollback()
        MsgBox("Project Name: CLOOZ." & vbCrLf & _
               "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
               "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Return
      Finally
        cmd = Nothing
        tran = Nothing
      End Try
      '----------
      mblnDataNeedReRead = True 'tell the other forms they need to reread, but 
      'this routine cannot do the rereading because the user inputs to the add/edit
      ' form are lost if this routine does the reading.
      If menmActionTypes = frmMain.enmActionTypes.atAdd Then
        ' The identity is fetched again here so that the digital files staged under -1 in add mode
        ' are saved against the new IDAR.
        mintDocumentID = MComboFly.CloozIdentityGet()
        viewDigitalFiles.SaveAll(mintDocumentID)
      End If
      Me.mblnIsClosedOK = True
      Me.DialogResult = System.Windows.Forms.DialogResult.OK
      Me.Hide()
    Catch ex As System.Exception
      MsgBox("Project Name: CLOOZ." & vbCrLf & _
             "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
             "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  Public ReadOnly Property DataNeedReRead() As Boolean
    Get
      ' This property is so if the code here did a change such as an add,
      '  the calling form gets a flag that the data needs to be refreshed.
      ' NOTE: The code calling this form MUST check this flag to know.
      DataNeedReRead = mblnDataNeedReRead
      ' This flag can be read only once. A second read returns False until another save sets it
      ' again.
      mblnDataNeedReRead = False 'reset the flag because it can only be read once.
    End Get
  End Property

  Public ReadOnly Property IsClosedOK() As Boolean
    Get
      ' This property is so if the code here did a change such as an add,
      '  the calling form gets a flag that the data needs to be refreshed.
      ' NOTE: The code calling this form MUST check this flag to know.
      IsClosedOK = mblnIsClosedOK
      'this one can be read multiple times unlike DataNeedReStart.
    End Get
  End Property

#End Region

#Region "Digital Files"
  Private Function DetermineType(ByVal path As String) As String
    Dim strFileType As String
    If path.ToLower.StartsWith("http") Or path.ToLower.StartsWith("www.") Then
      strFileType = "Website"
    ElseIf System.IO.File.Exists(path) Then
      Dim strExtension As String = ""
      strExtension = System.IO.Path.GetExtension(path).ToUpper
      Select Case strExtension
        Case ".BMP", ".JPG", ".GIF", ".PNG", ".TIF", ".WMF"
          strFileType = "Picture"
        Case Else
          strFileType = "Document"
      End Select
    Else
      MessageBox.Show("Invalid file path or web address", "Digital Files Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      strFileType = ""
    End If
    Return strFileType
  End Function
#End Region
#Region "Properites Tab - File Links"
  Private Sub txtURL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtURL.DoubleClick, btnView.Click
    Try
      ' The file type is worked out on the first View or double-click and kept for the life of the
      ' form. Later edits to txtURL do not recompute it.
      If mstrFileType = "" Then
        mstrFileType = DetermineType(txtURL.Text)
      End If
      Select Case mstrFileType
        Case "Picture", "Document"
          DisplayImage(txtURL.Text)
        Case "Website"
          DisplayImage(Me.txtURL.Text)
      End Select

    Catch ex As System.Exception
      MsgBox("Project Name: CLOOZ." & vbCrLf & _
             "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
             "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub
#End Region

  Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    Try
      ' A value of -1 means the record was never saved, as in add mode, so there is nothing in the
      ' database to remove.
      If mintDocumentID > -1 Then 'this routine allows the setting of restepRepositoryIDStart = tinBlank which is another -1.
        'need to delete all references to the repository in the other tables.
        'if any sub is the error flag set -1.
        Dim restepRepositoryIDStart As String
        Dim intEndIDRepositoryID As Integer
        ' The repository row is deleted first, and each reference update then runs as its own
        ' statement with no transaction around the four.
        restepRepositoryIDStart = "DELETE FROM tblAR where IDAR = " & CStr(mintDocumentID)
        intEndIDRepositoryID = MCommon.gclsDAClooz.SQLExecuteNoQuery(restepRepositoryIDStart)
        Dim tabname() As String = {"tblSource", "tblPhotoFiles", "tblDocuments"}
        Dim fieldname() As String = {"IDAR", "RepositoryID", "RepositoryID"}
        Dim strAsQuotes As String = ""

        Dim intIndex As Integer
        For intIndex = 0 To 2
          ' In tblDocuments the value is wrapped in double quotes so that RepositoryID is compared
          ' as text, while SET still writes an unquoted 0. For ID 42 this gives UPDATE
          ' tblDocuments SET RepositoryID=0 WHERE RepositoryID="42".
          If tabname(intIndex) = "tblDocuments" Then
            strAsQuotes = String.Format("""{0}""", mintDocumentID.ToString)
          Else
            strAsQuotes = mintDocumentID.ToString
          End If

          ' For ID 42 on the first pass this gives UPDATE tblSource SET IDAR=0 WHERE IDAR=42, so
          ' references become 0 instead of their rows being deleted.
          restepRepositoryIDStart = String.Format("UPDATE {0} SET {1}={2} WHERE {1}={3}", _
                                                   tabname(intIndex), fieldname(intIndex), 0, strAsQuotes)
          intEndIDRepositoryID = MCommon.gclsDAClooz.SQLExecuteNoQuery(restepRepositoryIDStart)
        Next intIndex
      End If

      ' After a delete, IsClosedOK stays False and DataNeedReRead is not set.
      Me.viewDigitalFiles.ClearList()
      Me.mblnValueChange = False
      Me.mblnIsClosedOK = False
      Me.Close()
    Catch ex As Exception
      MsgBox("Project Name: CLOOZ." & vbCrLf & _
             "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
             "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

#Region "Drag and Drop"
  ''' <summary>
  ''' Format names are matched without regard to case.
  ''' </summary>
  Private Function getDataPresent(ByVal ftype As String, ByVal formats() As String) As Boolean
    ftype = ftype.ToLower
    For Each s As String In formats
      If ftype = s.ToLower Then
        Return True
      End If
    Next
    Return False
  End Function

  Private Sub txtURL_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtURL.DragEnter
    Dim effects As DragDropEffects = e.AllowedEffect

    ' The URL format is tested first so that links dragged from a browser get Link rather than
    ' being treated as plain text.
    If getDataPresent("UniformResourceLocator", e.Data.GetFormats) Then
      e.Effect = DragDropEffects.Link
    ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
      e.Effect = DragDropEffects.All
    ElseIf getDataPresent(DataFormats.Text, e.Data.GetFormats) Or getDataPresent(DataFormats.UnicodeText, e.Data.GetFormats) Then
      ' This is a check to see if trying to drag a file path
      ' Need to check for plain text and unicode text
      ' Even if e.effect does not allow such, check for the control key state
      ' to perform a "copy" operation
      If (e.KeyState And CtrlMask) = CtrlMask Then
        e.Effect = DragDropEffects.Copy
      ElseIf (effects And DragDropEffects.Copy) = DragDropEffects.Copy Then
        e.Effect = DragDropEffects.Copy
      ElseIf (effects And DragDropEffects.Link) = DragDropEffects.Link Then
        e.Effect = DragDropEffects.Link
      ElseIf (effects And DragDropEffects.Move) = DragDropEffects.Move Then
        e.Effect = DragDropEffects.Move
      End If
    ElseIf e.Data.GetDataPresent(DataFormats.StringFormat) Then
      'This is required to catch URLs outlook no longer uses a link object
      e.Effect = DragDropEffects.All
    End If
  End Sub

  Private Sub txtURL_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtURL.DragDrop
    Try
      Dim path, t As String
      Dim paths() As String
      ' StringFormat is tested before UnicodeText and Text here, which is a different order from
      ' the one DragEnter uses.
      If e.Data.GetDataPresent(DataFormats.FileDrop) Then
        paths = CType(e.Data.GetData(DataFormats.FileDrop), String())
        'check the number of files in the collection - only one can be saved here
        If paths.Length > 1 Then
          MessageBox.Show("Multiple files cannot be saved here." & vbCrLf & "Use the digitial files area below.", "Image Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
          Exit Sub
        End If
        For Each path In paths
          t = DetermineType(path)
          ' An unrecognised path leaves txtURL unchanged, because DetermineType has already shown
          ' the message.
          If t <> "" Then
            Me.txtURL.Text = path
          End If
        Next
      ElseIf e.Data.GetDataPresent(DataFormats.StringFormat) Then
        'This is required to catch URLs outlook no longer uses a link object
        path = e.Data.GetData(DataFormats.StringFormat).ToString()
        t = DetermineType(path)
        If t <> "" Then
          Me.txtURL.Text = path
        End If
      ElseIf e.Data.GetDataPresent(DataFormats.UnicodeText) Then
        path = CStr(e.Data.GetData(DataFormats.UnicodeText))
        t = DetermineType(path)
        If t <> "" Then
          Me.txtURL.Text = path
        End If
      ElseIf e.Data.GetDataPresent(DataFormats.Text) Then
        path = CStr(e.Data.GetData(DataFormats.Text))
        t = DetermineType(path)
        If t <> "" Then
          Me.txtURL.Text = path
        End If
      End If
    Catch ex As System.Exception
      MsgBox("Project Name: CLOOZ." & vbCrLf & _
             "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
             "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

#End Region
  Private Sub frmRepository_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Handlers stay attached if another handler has cancelled the close, because the form remains
    ' open.
    If e.Cancel = False Then  'if another handler cancelled, we should not remove handler
      MComboFly.AddHandlerToComboEditBox(Me, False)
    End If
  End Sub
End Class
